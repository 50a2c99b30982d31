' Stand-in for AxWMPLib and WMPLib, the Windows Media Player control (a device, not rebuilt):
' a plain control the designer can place, whose position moves on with the clock while playing.
Namespace Global.AxWMPLib

    Public Class AxWindowsMediaPlayer
        Inherits System.Windows.Forms.Control
        Implements System.ComponentModel.ISupportInitialize

        Private ReadOnly _ctlcontrols As New WMPLib.IWMPControls()
        Private _url As String = ""

        Public Property OcxState As System.Windows.Forms.AxHost.State
        Public Property fullScreen As Boolean
        Public Property enableContextMenu As Boolean = True

        ' A new URL stops what was playing.
        Public Property URL() As String
            Get
                Return _url
            End Get
            Set(ByVal value As String)
                _url = value
                ' Setting URL here only stores it and stops the clock, while the real control,
                ' with autoStart on by default, starts playing the new media.
                _ctlcontrols.stop()
            End Set
        End Property

        Public ReadOnly Property Ctlcontrols() As WMPLib.IWMPControls
            Get
                Return _ctlcontrols
            End Get
        End Property

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace Global.WMPLib

    Public Class IWMPControls
        Private ReadOnly _clock As New System.Diagnostics.Stopwatch()
        Private _position As Double

        ' In seconds.
        Public Property currentPosition() As Double
            Get
                Return _position + _clock.Elapsed.TotalSeconds
            End Get
            Set(ByVal value As Double)
                _position = value
                If _clock.IsRunning Then _clock.Restart() Else _clock.Reset()
            End Set
        End Property

        Public Sub play()
            _clock.Start()
        End Sub

        Public Sub pause()
            _position = currentPosition
            _clock.Reset()
        End Sub

        Public Sub [stop]()
            _position = 0
            _clock.Reset()
        End Sub
    End Class

End Namespace
