' Designer-side part of the main window, a Windows Forms form. Its constructor builds the
' controls, and Dispose releases the component container. It declares the check boxes, buttons,
' panels, labels and menu items as WithEvents fields. It imports shell32 and advapi32 calls for
' emptying and querying the Recycle Bin, running pending idle tasks and checking for administrator
' rights. It also holds the form's log file path, total byte count and analysis flags.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent has to run first here, because the control fields below stay Nothing
    ''' until it assigns them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Contained components are only disposed on the Dispose(True) path. On the finalizer path,
        ' other managed objects may already be gone. components can be Nothing when no designer
        ' component needed a container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths, so the form's window handle is released whether or not
        ' components existed.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents shareddllsCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents apppathCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents servicesCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents helpCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents instfoldCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents uninstCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents arpcacheCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents instsrcCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents rcButton As System.Windows.Forms.Button
    Friend WithEvents NoneSelectedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents reinstbackCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents clipCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents recycleCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents regreinstCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents reginstallerCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents regfilextCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Explorer7CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents logCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents appleCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents InfoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SimpleSystemCleanerPageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AXCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents muicacheCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents AdobeFlashCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents firefoxCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents VersionHistoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents cplcheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ListBox1 As System.Windows.Forms.CheckedListBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents FDRAMCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents AGPCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents PCICheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents LogToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Button14 As System.Windows.Forms.Button

	''' <summary>
	''' This is the ANSI entry point. Flags combine the SHERB constants with Or: 1 Or 2 Or 4 gives
	''' 7, which empties the bin with no confirmation, progress dialog or sound. Passing Nothing as
	''' rootpath covers every drive, and the call returns an HRESULT where 0 means success.
	''' </summary>
	Public Declare Function SHEmptyRecycleBinA Lib "shell32" (ByVal hwnd As Integer, ByVal rootpath As String, ByVal flags As Integer) As Integer
	Public Declare Function SHUpdateRecycleBinIcon Lib "shell32" () As Integer
	Public Declare Function ProcessIdleTasks Lib "advapi32.dll" () As Integer
	''' <summary>
	''' This call is marshaled straight to Boolean, so any nonzero Windows result reads as True.
	''' </summary>
	Public Declare Function IsUserAnAdmin Lib "shell32" () As Boolean
	''' <summary>
	''' The structure is passed ByRef so Windows can fill in the bin's size and item count. The API
	''' expects the structure's own size field to be set before the call.
	''' </summary>
	Public Declare Function SHQueryRecycleBinA Lib "shell32" (ByVal pszRootPath As String, ByRef pSHQueryRBInfo As SHQUERYRBINFO) As Integer
	Private Const SHERB_NOCONFIRMATION As Integer = &H1
	Private Const SHERB_NOPROGRESSUI As Integer = &H2
	Private Const SHERB_NOSOUND As Integer = &H4
	''' <summary>
	''' This field initializer runs when a Form1 is constructed, before the constructor body.
	''' appdata must therefore already hold its value at that point.
	''' </summary>
	Dim logfilename As String = appdata & "\ssc.log"
	''' <summary>
	''' The byte count of what analysis listed; a Long, so totals past 2 GiB fit.
	''' </summary>
	Friend filesize As Long
	Friend datadir As String
	Friend allusersappdata As String
	''' <summary>
	''' An untyped Array, so elements come back as Object and need casting before use.
	''' </summary>
	Friend devicenames As Array
	Friend fixreg As Boolean = False
	''' <summary>
	''' Both flags start False for every new form instance.
	''' </summary>
	Dim analized As Boolean = False
        Dim regana As Boolean = False
        ''' <summary>
        ''' Shared, so one writer serves every Form1 instance. It is not closed by the Dispose
        ''' override above.
        ''' </summary>
        Friend Shared logfile As System.IO.StreamWriter

End Class
