' Stand-in for the Windows Media Player ActiveX control (AxWMPLib) that the Top Ten window uses:
' a plain control that shows the URL it was given; stop() clears what it shows as playing.
Namespace AxWMPLib

    Public Class AxWindowsMediaPlayer
        Inherits Label
        Implements System.ComponentModel.ISupportInitialize

        Private _url As String = ""
        Private ReadOnly _controls As New PlayerControls(Me)

        Public Sub New()
            BackColor = Color.Black
            ForeColor = Color.White
            TextAlign = ContentAlignment.MiddleCenter
        End Sub

        Public Property OcxState() As AxHost.State

        Public Property URL() As String
            Get
                Return _url
            End Get
            Set(ByVal value As String)
                _url = If(value, "")
                Text = _url
            End Set
        End Property

        Public ReadOnly Property Ctlcontrols() As PlayerControls
            Get
                Return _controls
            End Get
        End Property

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Public Class PlayerControls
            Private ReadOnly _owner As AxWindowsMediaPlayer

            Friend Sub New(ByVal owner As AxWindowsMediaPlayer)
                _owner = owner
            End Sub

            Public Sub [stop]()
                _owner.Text = If(_owner.URL = "", "", "Stopped: " & _owner.URL)
            End Sub
        End Class
    End Class

End Namespace
