' Declares the state of a MetroFramework form across its partial class: a shared reference to a
' form instance, a process and web client, images, packet counters, stopwatches, hotkey flags,
' NetVariable device values, search results and the designer's control fields. No method appears
' here, so each reference field starts as Nothing and each Integer or Boolean as zero or False
' until other code of the class assigns it. Controls declared WithEvents let Handles clauses
' elsewhere in the class bind to their events.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form1
    Inherits MetroFramework.Forms.MetroForm

    'Nuovo concetto:
    'non procedo anymore per form, ma per TABPAGES!

    'un nettype = un ID, dunque un dizionario o vettore di vettori 
    'oppure una struttura dove memorizzare (ID, Mode, Val.)

#Region "variables definitions"
    ''' <summary>
    ''' Shared, so all instances of the form see one value; reading a member through it before it is
    ''' assigned throws NullReferenceException.
    ''' </summary>
    Public Shared io As Form1
    Public proc As Process
    Private pTabControlClickStartPosition As Point
    Public imageconnesso, imageDisconnesso, imageLogo As Image
    Public customLogoImg As Image
    ''' <summary>
    ''' Integer arithmetic in Visual Basic checks overflow by default, so incrementing either
    ''' counter past 2,147,483,647 raises OverflowException unless the project turns integer
    ''' overflow checks off.
    ''' </summary>
    Public trx As Integer 'Define the Received packets
    Public ttx As Integer 'Define the Transmitted packets
    ''' <summary>
    ''' Not declared WithEvents, so download events on this client can only be wired with
    ''' AddHandler; WebClient is IDisposable.
    ''' </summary>
    Private webClientTeamViewer As System.Net.WebClient
#End Region

#Region "Variable definitions"

    ''' <summary>
    ''' Dim at class level makes this field Private to the class.
    ''' </summary>
    Dim PWP As WaitPanel.PleaseWaitPanel

#End Region

    'VARIABLE DEFINITION
    'Vars with global application interest
    ''' <summary>
    ''' Each hotkey flag starts False.
    ''' </summary>
    Private HotkeyE As Boolean
    Private HotkeyM As Boolean

    ''' <summary>
    ''' Both stopwatches are Nothing until constructed, so calling Start, Stop or Elapsed on them
    ''' earlier throws NullReferenceException.
    ''' </summary>
    Private connsw As Stopwatch
    Private alarmChecksw As Stopwatch

    ' Serve a definire le variabili principali da monitorare o settare all'interno della centralina talratix corrente
    Public hw_version As NetVariable
    Public categoria_fw As NetVariable
    Public modello As NetVariable
    Public firmware_H As NetVariable
    Public firmware_L As NetVariable
    Public password_lv0 As NetVariable
    Public password_lv1 As NetVariable
    Public matricola_H As NetVariable
    Public matricola_L As NetVariable
    Public allarme_active As NetVariable
    Public allarme_active2 As NetVariable
    Public lefUID As NetVariable
    ''' <summary>
    ''' Declared without bounds, so the array is Nothing until it is assigned or given a size with
    ''' ReDim; reading Length before that throws.
    ''' </summary>
    Public alarmMatrix() As NetVariable

    ''' <summary>
    ''' Each entry pairs two Int32 values, read as Item1 and Item2; the list itself is Nothing until
    ''' created.
    ''' </summary>
    Public searchParResult As List(Of Tuple(Of Int32, Int32))

    ''' <summary>
    ''' Private, unlike the public NetVariable fields above, so only code of this class can read or
    ''' replace it.
    ''' </summary>
    Private firstNetVar As NetVariable

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Assigning a new control to a WithEvents field detaches the Handles bindings from the old
    ''' control and attaches them to the new one, so swapping a control keeps its event handlers
    ''' working.
    ''' </summary>
    Friend WithEvents RisparmioEnergeticoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ButtonVarHelp As MetroFramework.Controls.MetroButton
    Friend WithEvents MetroButtonSearchPars As MetroFramework.Controls.MetroButton
    Friend WithEvents MetroPanel1 As MetroFramework.Controls.MetroPanel
    Friend WithEvents MetroTextBoxCercaPar As MetroFramework.Controls.MetroTextBox
    Friend WithEvents MetroPanelSearchBox As MetroFramework.Controls.MetroPanel
    Friend WithEvents MetroLabelSearchRes As MetroFramework.Controls.MetroLabel
    Friend WithEvents MetroButtonSearchNext As MetroFramework.Controls.MetroButton
    Friend WithEvents MetroButtonSearchPrev As MetroFramework.Controls.MetroButton
    Friend WithEvents MetroButtonCloseSearch As MetroFramework.Controls.MetroButton
    Friend WithEvents GroupBoxRXDelay As GroupBox
    Friend WithEvents LabelrxDelay As MetroFramework.Controls.MetroLabel
    Friend WithEvents GroupBoxTXDelay As GroupBox
    Friend WithEvents LabeltxDelay As MetroFramework.Controls.MetroLabel
    Friend WithEvents LogoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ImpostazioniProfiloToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ImpostaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OpenFileDialogLogo As OpenFileDialog
    Friend WithEvents MetroButtonExport As MetroFramework.Controls.MetroButton
    Friend WithEvents Label2 As Label
    Friend WithEvents PanelSimBg As Panel
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
    Friend WithEvents PanelConnectionTypeSelector As Panel
    Friend WithEvents PanelUSBConnection As Panel
    Friend WithEvents MetroButtonRefreshUSBPorts As MetroFramework.Controls.MetroButton
    Friend WithEvents MetroComboBoxUSBPorts As MetroFramework.Controls.MetroComboBox
    Friend WithEvents PortaCOMUSBToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CANBusSerialeViaPEAKToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' These column fields reference the columns of a DataGridView defined in the designer, and
    ''' code can address a column through them instead of by index or name.
    ''' </summary>
    Friend WithEvents ColumnGetVal As DataGridViewButtonColumn
    Friend WithEvents ColumnSetVal As DataGridViewButtonColumn
    Friend WithEvents ColumnAddr As DataGridViewTextBoxColumn
    Friend WithEvents ColumnDescription As DataGridViewTextBoxColumn
    Friend WithEvents ColumnValue As DataGridViewTextBoxColumn
    Friend WithEvents ColumnNotes As DataGridViewTextBoxColumn
    Friend WithEvents ColumnUM As DataGridViewTextBoxColumn
    Friend WithEvents ColumnMultiplier As DataGridViewTextBoxColumn
    Friend WithEvents ColumnHidden As DataGridViewTextBoxColumn
    Friend WithEvents ColumnHelp As DataGridViewTextBoxColumn
    Friend WithEvents ColumnTypeExtra As DataGridViewTextBoxColumn
    Friend WithEvents ColumnType As DataGridViewTextBoxColumn
    Friend WithEvents ColumnOffset As DataGridViewTextBoxColumn
    Friend WithEvents ColumnVarType As DataGridViewTextBoxColumn
    Friend WithEvents Panel4 As Panel
    Friend WithEvents InviaComandoATToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AggiornaFirmwareLMPCxToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FileConfigLMPCxToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ShowMasterControl As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents AlarmToolstripMenu As ToolStripMenuItem
    Friend WithEvents ImportaConfigurazioneDaFileToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ImpostazioniToolStripMenu As ToolStripMenuItem
    ''' <summary>
    ''' A second set of grid columns, declared the same way as the set above.
    ''' </summary>
    Friend WithEvents ColumnLBOre As DataGridViewTextBoxColumn
    Friend WithEvents ColumnLBMinuti As DataGridViewTextBoxColumn
    Friend WithEvents ColumnLBGruppo As DataGridViewTextBoxColumn
    Friend WithEvents ColumnLBAllarme As DataGridViewTextBoxColumn
    Friend WithEvents ColumnLBConteggio As DataGridViewTextBoxColumn
    Friend WithEvents ColumnLbPercBatt As DataGridViewTextBoxColumn
End Class
