' Declares the fields behind a tabbed Windows Forms window: one tab control, seven tab pages,
' group boxes, buttons, list boxes, combo boxes, track bars, text boxes, labels, link labels, a
' rich text box, a tray icon, a timer, a web browser and two Windows Media Player ActiveX
' controls. Because each field is declared WithEvents, a method of this class can attach to that
' control's events with a Handles clause instead of wiring them up by hand.
Partial Public Class VIKImain
    Inherits System.Windows.Forms.Form

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents L2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Buwordnext As System.Windows.Forms.Button
    Friend WithEvents Buwordpre As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Buttnext As System.Windows.Forms.Button
    Friend WithEvents Buttpre As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents SREngines As System.Windows.Forms.ListBox
    ''' <summary>
    ''' Public rather than Friend, so code outside this assembly can also reach this button and its
    ''' events, as with the other Public controls here.
    ''' </summary>
    Public WithEvents Command13 As System.Windows.Forms.Button
    Public WithEvents addwords As System.Windows.Forms.Button
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Public WithEvents AudioOutputCB As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' A TrackBar keeps its integer Value between Minimum and Maximum and raises ValueChanged
    ''' whenever that value moves, whether the user drags it or code sets it.
    ''' </summary>
    Friend WithEvents VolumeSldr As System.Windows.Forms.TrackBar
    Public WithEvents test As System.Windows.Forms.Button
    Public WithEvents Testtxt As System.Windows.Forms.TextBox
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents RateSldr As System.Windows.Forms.TrackBar
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents VoiceCB As System.Windows.Forms.ComboBox
    Public WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents modifywords As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    ''' <summary>
    ''' A LinkLabel raises LinkClicked, not just Click, when its link area is activated, so handlers
    ''' for these two labels attach to that event.
    ''' </summary>
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Richtrain As System.Windows.Forms.RichTextBox
    Friend WithEvents Labuserexp As System.Windows.Forms.Label
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Textopin As System.Windows.Forms.TextBox
    Friend WithEvents Texttitle As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Listbox3 As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' A NotifyIcon shows in the notification area only while its Visible property is True and its
    ''' Icon is set.
    ''' </summary>
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Public WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents answers As System.Windows.Forms.Label
    ''' <summary>
    ''' Both media player fields have the same ActiveX wrapper type but are separate control
    ''' instances, so state such as the current media is not shared between them.
    ''' </summary>
    Friend WithEvents AxWindowsMediaPlayer1 As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents Listmove As System.Windows.Forms.ListBox
    Friend WithEvents wmp As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents Bmovnext As System.Windows.Forms.Button
    Friend WithEvents Bmovpre As System.Windows.Forms.Button
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler can update the controls
    ''' above without marshalling through Invoke.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Web2 As System.Windows.Forms.WebBrowser
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents Button26 As System.Windows.Forms.Button
End Class
