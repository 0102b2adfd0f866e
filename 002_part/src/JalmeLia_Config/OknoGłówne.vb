' Declares the state, constants, controls and native window functions of a Windows Forms main
' window whose layout and event wiring the designer maintains. Public fields for the data
' provider, profile name, label and country dictionaries, busy and first-load flags and version
' string are open to any code holding a reference to the form. Private fields and constants named
' for a dragged point, a maximized flag and caption and border sizes keep window-frame state
' inside the class. Controls are held as WithEvents fields so that handler methods can bind to
' them through Handles clauses. Four background workers and a Windows Forms timer handle work off
' or on the UI thread, and the user32 imports give direct access to z-order, messaging, mouse
' capture and window text.
Imports System.ComponentModel
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography.X509Certificates
Imports System.Web


Namespace JalmeLia_Config
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class OknoGłówne
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' No initializer is given, so this holds Nothing until some code assigns a provider; any
    ''' member access before that raises NullReferenceException.
    ''' </summary>
    Public DataProvider As DataProvider
    ''' <summary>
    ''' Starts as Nothing, not as an empty string, so a comparison with a specific name is False
    ''' until a value is assigned.
    ''' </summary>
    Public Profile As String
    ''' <summary>
    ''' Both dictionaries are Nothing until created elsewhere; once created, reading an absent key
    ''' through the indexer throws KeyNotFoundException, so keys that may be missing are safer read
    ''' with TryGetValue or ContainsKey.
    ''' </summary>
    Public Labels As Dictionary(Of String, String)
    Public Countries As Dictionary(Of String, String)
    ''' <summary>
    ''' Both flags start False; as plain public fields they raise no change notification, so
    ''' anything that reflects them must be refreshed by whoever sets them.
    ''' </summary>
    Public IsBusy As Boolean
    Public InitialLoad As Boolean
    ''' <summary>
    ''' Nothing until assigned, like the other public String fields.
    ''' </summary>
    Public Version As String

    ''' <summary>
    ''' Point is a structure, so this starts at (0, 0) rather than Nothing, and assigning it copies
    ''' the coordinates instead of sharing an object.
    ''' </summary>
    Private _mDispensed As Point
    ''' <summary>
    ''' Kept apart from the Form's own WindowState property, so the two values can disagree unless
    ''' both are updated together.
    ''' </summary>
    Private _mMaximized As Boolean
    ''' <summary>
    ''' These constants have no As clause, so each takes its type from its literal (Integer here),
    ''' and class-level constants without an access modifier are Private, so only this class can
    ''' read them.
    ''' </summary>
    Const captionHeight = 132
    Const topBorder = 17
    Const sideBorder = 15
    Const bottomBorder = 11
    ''' <summary>
    ''' Win32 values: &amp;HA1 (161) is the non-client left-button-down message and &amp;H2 is the
    ''' hit-test code for the caption; sending this pair to a window makes Windows act as if the
    ''' title bar was pressed and start its move loop. They are Public, so other classes can use
    ''' them too.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HTCAPTION As Integer = &H2

    ''' <summary>
    ''' Typed as the IContainer interface and Nothing until assigned; components placed in a
    ''' Container are disposed when the container is disposed.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' A Friend WithEvents field lets a method with a Handles clause receive this control's events;
    ''' assigning a different object to the field detaches those handlers from the old object and
    ''' attaches them to the new one.
    ''' </summary>
    Friend WithEvents TabControl1 As Windows.Forms.TabControl
    Friend WithEvents TabPage1 As Windows.Forms.TabPage
    Friend WithEvents GroupBox3 As Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As Windows.Forms.GroupBox
    Friend WithEvents TabPage2 As Windows.Forms.TabPage
    Friend WithEvents TabPage3 As Windows.Forms.TabPage
    Friend WithEvents Label2 As Windows.Forms.Label
    Friend WithEvents txtDbUsername As Windows.Forms.TextBox
    Friend WithEvents Label1 As Windows.Forms.Label
    Friend WithEvents txtDbServer As Windows.Forms.TextBox
    Friend WithEvents Label3 As Windows.Forms.Label
    Friend WithEvents txtDbPassword As Windows.Forms.TextBox
    Friend WithEvents Label4 As Windows.Forms.Label
    Friend WithEvents selDbDatabase As Windows.Forms.ComboBox
    Friend WithEvents Label10 As Windows.Forms.Label
    Friend WithEvents txtReportEmail As Windows.Forms.TextBox
    Friend WithEvents btnSettingsSave As Windows.Forms.Button
    Friend WithEvents Label15 As Windows.Forms.Label
    Friend WithEvents Label14 As Windows.Forms.Label
    Friend WithEvents Label13 As Windows.Forms.Label
    Friend WithEvents btn_FlushLog As Windows.Forms.Button
    Friend WithEvents txtLogFile As Windows.Forms.TextBox
    Friend WithEvents selTemplates As Windows.Forms.ComboBox
    Friend WithEvents Label16 As Windows.Forms.Label
    ''' <summary>
    ''' Declared with Dim and no WithEvents, so this field is Private and no Handles clause can
    ''' target it; its events can only be wired with AddHandler.
    ''' </summary>
    Dim chkHasAttach As CheckBox
    ''' <summary>
    ''' Public, so code outside the form can read or replace this wrapper; it is Nothing until
    ''' assigned.
    ''' </summary>
    Public checkColumn As PresentationControls.ListSelectionWrapper(Of WindowsApplication1.IColumn)
    Friend WithEvents btnGetLog As Windows.Forms.Button
    Friend WithEvents chkTestmode As Windows.Forms.CheckBox
    Friend WithEvents Label24 As Windows.Forms.Label
    Friend WithEvents MenuStrip1 As Windows.Forms.MenuStrip
    Friend WithEvents ProfileToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents NowyToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents IndexToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator5 As Windows.Forms.ToolStripSeparator
    Friend WithEvents AboutToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As Windows.Forms.ToolStripSeparator
    Friend WithEvents btnRemoveProfile As Windows.Forms.Button
    Friend WithEvents Label25 As Windows.Forms.Label
    Friend WithEvents selLabels As Windows.Forms.ComboBox
    Friend WithEvents btnTemplateSave As Windows.Forms.Button
    Friend WithEvents TabPage5 As Windows.Forms.TabPage
    Friend WithEvents dgNaleznosci As Windows.Forms.DataGridView
    Friend WithEvents TabPage6 As Windows.Forms.TabPage
    Friend WithEvents btnSettlementsExport As Windows.Forms.Button
    Friend WithEvents btnRefreshSettlements As Windows.Forms.Button
    Friend WithEvents dgHistoria As Windows.Forms.DataGridView
    Friend WithEvents btnHistoryExport As Windows.Forms.Button
    Friend WithEvents btnHistoryRefresh As Windows.Forms.Button
    Friend WithEvents lblNaleznosciCount As Windows.Forms.Label
    Friend WithEvents lblHistoryCount As Windows.Forms.Label
    Friend WithEvents lblProfile As Windows.Forms.Label
    Friend WithEvents btnFlushHistory As Windows.Forms.Button
    Friend WithEvents LicencjaToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' DoWork for a BackgroundWorker runs on a thread-pool thread, so it must not touch controls
    ''' directly; ProgressChanged and RunWorkerCompleted are raised through the context that called
    ''' RunWorkerAsync, which is the UI thread when started from the form. Calling RunWorkerAsync
    ''' again while IsBusy is True throws InvalidOperationException.
    ''' </summary>
    Friend WithEvents bgSendNow As BackgroundWorker
    Friend WithEvents bgSendSelected As BackgroundWorker
    Friend WithEvents Panel As Windows.Forms.Panel
    Friend WithEvents Label17 As Windows.Forms.Label
    Friend WithEvents PictureBox1 As Windows.Forms.PictureBox
    Friend WithEvents Label18 As Windows.Forms.Label
    Friend WithEvents txtTemplateSubject As Windows.Forms.TextBox
    Friend WithEvents Label19 As Windows.Forms.Label
    Friend WithEvents selMode As Windows.Forms.ComboBox
    Friend WithEvents Label11 As Windows.Forms.Label
    Friend WithEvents btnScheduler As Windows.Forms.Button
    Friend WithEvents txtMinOverdue As Windows.Forms.NumericUpDown
    Friend WithEvents HtmlEditor1 As WinHtmlEditor.HtmlEditor
    Friend WithEvents lblCharCounter As Windows.Forms.Label
    Friend WithEvents TematyPomocyToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnHistorySMSUpdate As Windows.Forms.Button
    Friend WithEvents chkUseInternalOverdue As Windows.Forms.CheckBox
    Friend WithEvents Label23 As Windows.Forms.Label
    Friend WithEvents selDbTrait As Windows.Forms.ComboBox
    Friend WithEvents btnHistoryFilter As Windows.Forms.Button
    Friend WithEvents selHistoryType As Windows.Forms.ComboBox
    Friend WithEvents Label28 As Windows.Forms.Label
    Friend WithEvents datHistoryTo As Windows.Forms.DateTimePicker
    Friend WithEvents Label27 As Windows.Forms.Label
    Friend WithEvents datHistoryFrom As Windows.Forms.DateTimePicker
    Friend WithEvents Label26 As Windows.Forms.Label
    ''' <summary>
    ''' Same threading rules as the other workers: only the completion and progress events may
    ''' update the grid or labels safely.
    ''' </summary>
    Friend WithEvents bgGetSMSStatus As BackgroundWorker
    Friend WithEvents selBankAccount As Windows.Forms.ComboBox
    Friend WithEvents btnTemplateReset As Windows.Forms.Button
    Friend WithEvents txtMaxOverdue As Windows.Forms.NumericUpDown
    Friend WithEvents chkOmitUnenforcable As Windows.Forms.CheckBox
    Friend WithEvents selDbGroup As Windows.Forms.ComboBox
    Friend WithEvents Label21 As Windows.Forms.Label
    Friend WithEvents AktualizacjaMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnSend As SplitButton.SplitButton
    Friend WithEvents cmsSend As ContextMenuStrip
    Friend WithEvents menuSendAll As Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuSendSelectedOnly As Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuSendSelectedEmail As Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuSendSelectedSMS As Windows.Forms.ToolStripMenuItem
    Friend WithEvents selHistoryFilter As Windows.Forms.TextBox
    Friend WithEvents Label22 As Windows.Forms.Label
    ''' <summary>
    ''' The Windows Forms Timer raises Tick on the UI thread, so its handler may touch controls but
    ''' blocks the interface while it runs; work that takes time belongs on a BackgroundWorker.
    ''' </summary>
    Friend WithEvents UpdateCheckWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents UpdateCheck As System.Windows.Forms.Timer
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents selDbGroupExclude As Windows.Forms.ComboBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents selDbTraitExclude As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' LineShape objects draw only while they belong to a ShapeContainer, which hosts them on its
    ''' parent control.
    ''' </summary>
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents txtMinAmount As Windows.Forms.NumericUpDown
    Friend WithEvents menuNaleznosci As Windows.Forms.ContextMenuStrip
    Friend WithEvents menuHistory As Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuSendSelected As Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuSendEmail As Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuSendSms As Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Typed column fields let code address a grid column directly instead of looking it up by name
    ''' or index in the Columns collection.
    ''' </summary>
    Friend WithEvents colDataWys As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTyp As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colStatus As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colIDX As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDokumentNr As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colKlientNazwa As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTermin As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colOpoznienie As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colWartosc2 As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colWartoscPierwotna As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox2 As Windows.Forms.GroupBox
    Friend WithEvents btnEmailSettings As Windows.Forms.Button
    Friend WithEvents numPreventFlood As Windows.Forms.NumericUpDown
    Friend WithEvents chkPreventFlood As Windows.Forms.CheckBox
    Friend WithEvents Label7 As Windows.Forms.Label
    Friend WithEvents txtDbRemarksExclude As Windows.Forms.TextBox
    Friend WithEvents Label8 As Windows.Forms.Label
    Friend WithEvents Label6 As Windows.Forms.Label
    Friend WithEvents txtDbRemarks As Windows.Forms.TextBox
    Friend WithEvents Label5 As Windows.Forms.Label
    Friend WithEvents LineShape4 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents btnSMSSettings As Windows.Forms.Button
    Friend WithEvents txtMinDemand As Windows.Forms.NumericUpDown
    Friend WithEvents Label12 As Windows.Forms.Label
    Friend WithEvents Label20 As Windows.Forms.Label
    Friend WithEvents cmbCountry As PresentationControls.CheckBoxComboBox
    Friend WithEvents Label33 As Windows.Forms.Label
    Friend WithEvents cmbCurrency As PresentationControls.CheckBoxComboBox
    Friend WithEvents PanelNaleznosci As Windows.Forms.Panel
    Friend WithEvents PanelHistory As Windows.Forms.Panel
    Friend WithEvents PanelSettings As Windows.Forms.Panel
    Friend WithEvents PanelLog As Windows.Forms.Panel
    Friend WithEvents btnPassword As Windows.Forms.Button
    Friend WithEvents cbNaleznosciFilter As Windows.Forms.ComboBox
    Friend WithEvents Label34 As Windows.Forms.Label
    Friend WithEvents btnFilter As Windows.Forms.Button
    Friend WithEvents txtFilter As Windows.Forms.TextBox
    Friend WithEvents Label38 As Windows.Forms.Label
    Friend WithEvents numFilterOverdueTo As Windows.Forms.NumericUpDown
    Friend WithEvents numFilterOverdueFrom As Windows.Forms.NumericUpDown
    Friend WithEvents Label37 As Windows.Forms.Label
    Friend WithEvents dtFilterTo As Windows.Forms.DateTimePicker
    Friend WithEvents dtFilterFrom As Windows.Forms.DateTimePicker
    Friend WithEvents Label36 As Windows.Forms.Label
    Friend WithEvents ToolTip1 As Windows.Forms.ToolTip
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuListSettings As Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuRefresh As Windows.Forms.ToolStripMenuItem
    Friend WithEvents selDbStash As PresentationControls.CheckBoxComboBox
    Friend WithEvents chkDbWindowsAuth As System.Windows.Forms.CheckBox
    Friend WithEvents chkSendCCtoManager As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents selDbSource As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' A WithEvents field named Checked is a column object, not a Boolean; its name can be confused
    ''' with the Checked property of check-box controls when it is read in code.
    ''' </summary>
    Friend WithEvents Checked As Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colId As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDataWystawienia As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTerminPlatnosci As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNumer As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colKlient As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colEmail As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTelefon As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSpoznienie As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDopuszczalne As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDoSplaty As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colWartosc As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colWaluta As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colOstatnieEmail As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colOstatniSMS As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonMaximize As Windows.Forms.Button
    Friend WithEvents ButtonMinimize As Windows.Forms.Button
    Friend WithEvents ButtonClose As Windows.Forms.Button
    Friend WithEvents StatusBar As FormStatusBar
    Friend WithEvents selContactSource As Windows.Forms.ComboBox
    Friend WithEvents Label35 As Windows.Forms.Label

    ''' <summary>
    ''' Declare with Lib "user32" binds to the native function of that name; it raises the window to
    ''' the top of the z order and returns nonzero on success, and the handle passed must be a live
    ''' window handle such as the form's Handle.
    ''' </summary>
    Private Declare Function BringWindowToTop Lib "user32" (ByVal hWnd As IntPtr) As IntPtr
    ''' <summary>
    ''' SendMessage is synchronous: it returns only after the target window procedure has processed
    ''' the message, so sending the caption-press message above to the form's own handle returns
    ''' only after the modal move loop ends.
    ''' </summary>
    <DllImport("User32", EntryPoint:="SendMessage")>
    Private Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer : End Function
    ''' <summary>
    ''' A control takes mouse capture on button-down, and that capture has to be released before the
    ''' caption-press message is sent; otherwise Windows does not begin the window move.
    ''' </summary>
    <DllImport("User32", EntryPoint:="ReleaseCapture")>
    Private Shared Function ReleaseCapture() As Boolean : End Function
    ''' <summary>
    ''' CharSet.Auto marshals the string as Unicode on current Windows versions, and SetLastError
    ''' lets Marshal.GetLastWin32Error report the cause when this returns False.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="SetWindowText", CharSet:=CharSet.Auto, SetLastError:=True)>
    Private Shared Function SetWindowText(ByVal hWnd As IntPtr, ByVal lpString As String) As Boolean : End Function
End Class
End Namespace
