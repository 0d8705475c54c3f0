''' <summary>
''' A MaxByteLengthTextBox that also refuses a typed character missing from PermitChars. An empty
''' PermitChars refuses nothing, and control characters such as backspace always pass.
''' </summary>
Public Class MyTextBox
    Inherits MaxByteLengthTextBox

    Public Property PermitChars As Char() = New Char() {}

    Protected Overrides Sub OnChar(ByVal e As KeyPressEventArgs)
        If Not Char.IsControl(e.KeyChar) AndAlso PermitChars IsNot Nothing AndAlso PermitChars.Length > 0 _
           AndAlso Array.IndexOf(PermitChars, e.KeyChar) < 0 Then
            e.Handled = True
            Return
        End If
        MyBase.OnChar(e)
    End Sub
End Class
