Imports AxWMPLib
Imports System.IO.IsolatedStorage
Imports System.Threading
Imports System.Management

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The controls exist only after InitializeComponent returns, so any constructor code that
    ''' touches them must come after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base form releases its handle and controls even if disposing
        ' the component container throws.
        Try
            ' Managed components are released only on an explicit Dispose; when the call comes
            ' from the finalizer, disposing is False and they are left alone. The container is
            ' Nothing on a form that holds no components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LICENCEToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HlavickuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SMAZATToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OProgramuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NovaRelaceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NázevSouboruToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PedalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AbsoluteTime As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModeratorsOnEnd As System.Windows.Forms.ToolStripMenuItem

#Region "DEKLARACE PROMENNYCH"

#Region "pro spusteni prehravani nactenych mluvchich"

    Public FreshlyLoaded As Boolean 'Prvni stisknuti tlacitka spusteni prehravani

#End Region

#Region "Pole objektu vygenerovanych dynamicky"

    ''' <summary>
    ''' These arrays are Nothing until they are first sized with ReDim, so code that reads them must
    ''' either check for Nothing or run after they are filled.
    ''' </summary>
    Dim Speakers() As Button 'pole pro mluvci přidávané dynamicky při spuštění programu
    Dim Moderatori() As Button 'pole pro moderatory přidávané dynamicky při spuštění programu
    Dim Redaktori() As Button 'pole pro redaktory přidávané dynamicky při spuštění programu

#End Region

#Region "proměnné pro kontrolu jmenovaných časů, názvů souborů"

    ''' <summary>
    ''' The Double fields start at 0 until they are first assigned, so an unset time reads as zero
    ''' seconds rather than as "missing".
    ''' </summary>
    Dim CasVys As Double 'proměnná pro kontrolu začátků zpráv...
    Dim varMediaPosition As Double 'proměnná zjišťující pozici přehrávání media formátů (mp3, avi...)
    Dim Rozsah As Double 'proměnná pro kontrolu jmenovaných Časů, každy, sec, min,... (SecondsTime())
    ''' <summary>
    ''' These String fields start as Nothing. VB's = operator treats Nothing as equal to an empty
    ''' string, but calling a member such as Length on it throws.
    ''' </summary>
    Dim strRozsah As String
    Dim strZacatekZpravy As String
    Dim strCasRelace As String
    Dim AktualniCas As Double
    Dim PretVpred As Boolean = False 'Zda přetahuji AxWindowsMediaPlayer1 (synch MediaPos ondrag; Rozsah)
    Dim PretVzad As Boolean = False 'Zda přetahuji AxWindowsMediaPlayer1 (synch MediaPos ondrag; Rozsah)
    Dim PozicePrevijeni As Double = 0
    Dim SekundaPrevijeni As Integer = 0
    Dim Stav As Boolean 'proměnná pro zachování synchniosity AxWMP1 a TextBoxu
#End Region


#Region "proměnné pro sériovou linku"
    ''' <summary>
    ''' This starts False, as every Boolean field in VB does, and stays False until code sets it.
    ''' </summary>
    Dim PortPripojen As Boolean
#End Region

#Region "proměnné pro license a uložení do namespace"
    ''' <summary>
    ''' This starts False, so any code that checks it sees an invalid license until the value is
    ''' set.
    ''' </summary>
    Dim ValidLicense As Boolean
    Dim strSpeakers As String
    Dim strHoste As String
    Dim strModeratori As String
    Dim strRedaktori As String

    Dim strNovyRozsah As String
    Dim NovyRozsah As Double

    ''' <summary>
    ''' Both flags start False and keep that value until code assigns them.
    ''' </summary>
    Dim ModeratoriNaKonec As Boolean
    Dim CasAbsolutni As Boolean
#End Region
#End Region
End Class
