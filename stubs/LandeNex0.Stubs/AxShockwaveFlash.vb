' Stand-in for the Shockwave Flash ActiveX control (AxShockwaveFlashObjects.AxShockwaveFlash), a player
' that cannot be had here: a plain control that keeps the Movie it is given and shows the file's name,
' and "Playing" before it once Play is called. It plays nothing.
Namespace AxShockwaveFlashObjects

    Public Class AxShockwaveFlash
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Private _movie As String = ""

        Public Property Movie As String
            Get
                Return _movie
            End Get
            Set(value As String)
                _movie = value
                Text = IO.Path.GetFileName(value)
                Invalidate()
            End Set
        End Property

        Public Sub Play()
            Text = "Playing " & IO.Path.GetFileName(_movie)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            e.Graphics.DrawString(Text, Font, Brushes.Black, 4, 4)
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
