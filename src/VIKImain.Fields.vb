' Holds the state of the VIKImain form: six embedded browser controls, SAPI speech-recognition and
' grammar objects, several datasets with counters, and a movies folder path. The constructor
' builds the controls, and Dispose releases the designer's component container before the base
' form.
Imports System.Data.OleDb
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class VIKImain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The six browsers are declared WithEvents so that handlers using Handles clauses can bind to
    ''' their events.
    ''' </summary>
    Friend WithEvents ad1 As System.Windows.Forms.WebBrowser
    Friend WithEvents ad2 As System.Windows.Forms.WebBrowser
    Friend WithEvents ad5 As System.Windows.Forms.WebBrowser
    Friend WithEvents ad6 As System.Windows.Forms.WebBrowser
    Friend WithEvents ad4 As System.Windows.Forms.WebBrowser
    Friend WithEvents ad3 As System.Windows.Forms.WebBrowser

    Dim Recognizer As SpeechLib.SpInprocRecognizer
    Dim myGrammar As SpeechLib.ISpeechRecoGrammar
    Dim RecoResult As SpeechLib.ISpeechRecoResult
    Public grammar2 As SpeechLib.ISpeechRecoGrammar
    Public gRules As SpeechLib.ISpeechGrammarRules
    Public gRule As SpeechLib.ISpeechGrammarRule
    Public state As SpeechLib.ISpeechGrammarRuleState
    Public buffer As String = ""
    Public gData As Object
    Public DialogId As Integer = 0
    Public times As Integer = 0
    Public audio As String = ""

    ''' <summary>
    ''' These datasets are created with the form, so they are never Nothing when first used.
    ''' </summary>
    Dim MywordDataset As DataSet = New DataSet()
    Dim Commcoursedataset As DataSet = New DataSet()
    Dim recordcount As Integer = 0
    Dim recordno As Integer = 0
    Dim artstrings() As String
    Dim trainstrings As String = ""
    Dim _itemIndex As Integer = 0
    Dim conversationdataset As DataSet = New DataSet()
    Dim MyDataSet As DataSet = New DataSet()
    ''' <summary>
    ''' The trailing backslash lets a file name be appended directly to the application folder's
    ''' movies subfolder.
    ''' </summary>
    Dim path As String = My.Application.Info.DirectoryPath + "\movies\"
    Dim start As Integer
    Dim endtime As Integer
    Dim moviecont As Integer
    Dim n As Integer
    Dim weburl As String
    Dim newsid As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block runs base disposal even if disposing the components throws.
        Try
            ' Components are released only on an explicit Dispose call, not during finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
