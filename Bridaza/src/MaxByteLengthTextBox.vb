''' <summary>
''' A TextBox that caps its text by byte count in the system default encoding instead of by
''' characters. WndProc intercepts typed characters and pastes. OnChar refuses a character that
''' would push the total past MaxByteLength. OnPaste inserts only the part of the clipboard text
''' that fits. Both count the selected text as already removed, since the input replaces it.
''' </summary>
Public Class MaxByteLengthTextBox
    Inherits TextBox

    Public Sub New()
        MaxByteLength = 65535
    End Sub

    Private _MaxByteLength As Integer
    Public Overridable Property MaxByteLength() As Integer

        Get
            Return _MaxByteLength
        End Get
        Set(ByVal value As Integer)
            If _MaxByteLength <> value Then
                _MaxByteLength = value
            End If
        End Set
    End Property

    Protected Overrides Sub WndProc(ByRef m As Message)

        Select Case m.Msg
            Case &H102 'WM_CHAR
                Dim e As New KeyPressEventArgs(ChrW(m.WParam.ToInt32))
                OnChar(e)
                ' A handled character is swallowed here and never reaches the base TextBox.
                If e.Handled Then
                    Return
                End If
            Case &H302 'WM_PASTE
                ' With TextBox's default MaxLength of 32767, 32767 * 2 = 65534 is within the
                ' default 65535, so the paste goes to the base handling.
                If MaxLength * 2 <= MaxByteLength Then
                    Exit Select
                End If
                OnPaste(New EventArgs())
                ' Returning skips MyBase.WndProc, so the base paste does not also insert the text.
                Return
        End Select
        MyBase.WndProc(m)
    End Sub

    Protected Overridable Sub OnChar(ByVal e As KeyPressEventArgs)
        ' Control characters such as backspace are never refused.
        If Char.IsControl(e.KeyChar) Then
            Return
        End If
        Dim enc As System.Text.Encoding = System.Text.Encoding.Default
        Dim byteCount As Integer = enc.GetByteCount(Me.Text)
        Dim charCount As Integer = enc.GetByteCount(e.KeyChar.ToString())
        Dim selectedCount As Integer = enc.GetByteCount(Me.SelectedText)
        ' Example: text 10 bytes, 2-byte selection, 2-byte character, limit 10 gives 10 + 2 - 2 =
        ' 10, which is allowed.
        If byteCount + charCount - selectedCount > Me.MaxByteLength Then
            e.Handled = True
        End If
    End Sub
    Protected Overridable Sub OnPaste(ByVal e As EventArgs)
        Dim data As Object = Clipboard.GetDataObject().GetData(DataFormats.Text)
        If data Is Nothing Then
            Return
        End If
        Dim text As String = data.ToString()
        Dim enc As System.Text.Encoding = System.Text.Encoding.Default
        Dim byteCount As Integer = enc.GetByteCount(Me.Text)
        Dim charCount As Integer = enc.GetByteCount(text)
        Dim selectedCount As Integer = enc.GetByteCount(Me.SelectedText)
        Dim size As Integer = Me.MaxByteLength - (byteCount - selectedCount)
        If size <= 0 Then
            Return
        End If

        If size >= charCount Then
            Me.SelectedText = text
        Else
            ' size counts bytes: the longest head of the text that fits in them is pasted.
            Dim length As Integer = Math.Min(size, text.Length)
            ' Example: size 5 and three 2-byte characters: length 3 needs 6 bytes, so length drops
            ' to 2, which needs 4 bytes.
            Do While enc.GetByteCount(text.Substring(0, length)) > size
                length -= 1
            Loop
            Me.SelectedText = text.Substring(0, length)
        End If
    End Sub
End Class
