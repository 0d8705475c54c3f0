''' <summary>
''' Draws a PictureBox as a round lamp: a circle in the lamp brush, set inside a black ring when
''' BorderRatio is non-zero, with a caption centred over it. The LampOn overloads store the given
''' brush and caption values and then call Refresh, and LampOff stores the light-green off brush
''' before calling Refresh. OnPaint then redraws everything from those fields. Setting a property on
''' its own does not repaint, so the change shows only at the next paint.
''' </summary>
Public Class clsLamp
    Inherits PictureBox

    '各色
    Dim mColBoader As Brush = Brushes.Black
    ''' <summary>
    ''' OnPaint treats the lamp as off only when mBrush is this same object (reference test), not
    ''' when it merely has the same colour.
    ''' </summary>
    Dim mColOff As Brush = Brushes.LightGreen

    Dim mPenBoader As Pen = Pens.Black
    Dim mPenLight As Pen = Pens.White

    ''' <summary>
    ''' This is a fraction of the radius. With a width of 100 and a ratio of 0.1, size is 50 and w
    ''' is 5, so the lamp circle starts at (5,5) and is 89 pixels across.
    ''' </summary>
    Dim mBoaderRatio As Double = 0

    Dim mBrush As Brush = Brushes.White
    Dim mCapText As String = ""
    Dim mCapColor As Brush = Brushes.Black

    Public Property BorderRatio() As Double
        Get
            'レスポンシブ
            Return mBoaderRatio
        End Get
        Set(ByVal value As Double)
            mBoaderRatio = value
        End Set
    End Property

    Public Property LampColor() As Brush
        Get
            Return mBrush
        End Get
        Set(ByVal value As Brush)
            mBrush = value
        End Set
    End Property

    Public Property CaptionText() As String
        Get
            Return mCapText
        End Get
        Set(ByVal Value As String)
            mCapText = Value
        End Set
    End Property
    Public Property CaptionColor() As Brush
        Get
            Return mCapColor
        End Get
        Set(ByVal Value As Brush)
            mCapColor = Value
        End Set
    End Property

    Public Sub LampOn(ByVal LampColor As Brush, ByVal CaptionText As String, ByVal CaptionColor As Brush)
        'LampColor、CaptioneText、CaptionColorで表示
        Me.LampColor = LampColor
        Me.CaptionText = CaptionText
        Me.CaptionColor = CaptionColor
        LampOn()
    End Sub

    Public Sub LampOn(ByVal LampColor As Brush)
        'LampColorで表示
        Me.LampColor = LampColor
        LampOn()
    End Sub

    Public Sub LampOn()
        'ランプをON
        Refresh()
    End Sub

    Public Sub LampOff()
        'ランプをoff
        mBrush = mColOff
        Refresh()
    End Sub


    Protected Overrides Sub OnPaint(ByVal pe As System.Windows.Forms.PaintEventArgs)
        '描画
        Dim size As Integer = CInt(Me.Width / 2)
        Dim w As Integer = CInt(size * mBoaderRatio)
        Dim font As Font
        Dim fontsize As Single

        '外枠
        If mBoaderRatio = 0 Then
            ' With no border the whole circle is the lamp.
            pe.Graphics.FillEllipse(mBrush, 0, 0, size * 2 - 1, size * 2 - 1)
            pe.Graphics.DrawEllipse(mPenBoader, 0, 0, size * 2 - 1, size * 2 - 1)

        Else
            pe.Graphics.FillEllipse(mColBoader, 0, 0, size * 2 - 1, size * 2 - 1)
            pe.Graphics.DrawEllipse(mPenBoader, 0, 0, size * 2 - 1, size * 2 - 1)

            'ランプの色
            pe.Graphics.FillEllipse(mBrush, 0 + w, 0 + w, size * 2 - w * 2 - 1, size * 2 - w * 2 - 1)
            pe.Graphics.DrawEllipse(Pens.Black, 0 + w, 0 + w, size * 2 - w * 2 - 1, size * 2 - w * 2 - 1)
        End If


        'ランプがON and レスポンシブ有効の場合はハイライトつける
        If mBrush IsNot mColOff And mBoaderRatio <> 0 Then
            ' The highlight is inset twice the ring width and sweeps 90 degrees clockwise from the
            ' right-hand side, across the lower-right quarter.
            pe.Graphics.DrawArc(mPenLight, 0 + w * 2, 0 + w * 2, size * 2 - w * 4 - 1, size * 2 - w * 4 - 1, 0, 90)
        End If

        '文字の大きさは縦横の短い方に合わせる
        fontsize = IIf(Me.Height < Me.Width, PixelsToPoints(Me.Height, True), PixelsToPoints(Me.Width, False))
        font = New Font(Me.Font.FontFamily, fontsize * 0.5F)

        'キャプションを描画
        Dim rect As New System.Drawing.RectangleF(0, (Me.Height - font.GetHeight) / 2, Me.Width, Me.Height)
        Dim sf As New System.Drawing.StringFormat
        sf.Alignment = System.Drawing.StringAlignment.Center
        pe.Graphics.DrawString(mCapText, font, mCapColor, rect, sf)

        ' A new Font and StringFormat are made on every paint, so they are released here.
        font.Dispose()
        sf.Dispose()
    End Sub

    Private Function PixelsToPoints(ByVal Pixels As Single, ByVal fVertical As Boolean) As Single
        'ピクセルをポイントに変換する
        Dim Dpi As Single
        Dim g As Graphics = Me.CreateGraphics()
        Dpi = Convert.ToSingle(IIf(fVertical, g.DpiY, g.DpiX))
        g.Dispose()

        ' There are 72 points per inch, so pixels times 72 divided by DPI gives points.
        Return Pixels * 72 / Dpi
    End Function

End Class
