' Holds one part of a partial Windows Forms class: the fields for the form's controls and four
' private native user32 functions. The controls are declared WithEvents so that handler methods in
' the class can attach to their events with Handles clauses.
Imports System.Data.SqlClient
Imports JalmeLia_Config.NexoREST
Imports JalmeLia_Config.Database
Namespace JalmeLia_Config
Partial Public Class FakturyKreator
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new control to one moves its Handles-bound
    ''' handlers from the old control to the new one.
    ''' </summary>
    Friend WithEvents Label38 As Label
    Friend WithEvents numFilterOverdueTo As NumericUpDown
    Friend WithEvents numFilterOverdueFrom As NumericUpDown
    Friend WithEvents Label37 As Label
    Friend WithEvents dtFilterTo As DateTimePicker
    Friend WithEvents dtFilterFrom As DateTimePicker
    Friend WithEvents Label36 As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents menuListSettings As ToolStripMenuItem
    Friend WithEvents menuRefresh As ToolStripMenuItem
    ''' <summary>
    ''' This combo box type comes from the PresentationControls namespace, not from Windows Forms.
    ''' </summary>
    Friend WithEvents selDbStash As PresentationControls.CheckBoxComboBox
    Friend WithEvents chkDbWindowsAuth As CheckBox
    Friend WithEvents chkSendCCtoManager As CheckBox
    Friend WithEvents Label9 As Label
    Friend WithEvents selDbSource As ComboBox
    ''' <summary>
    ''' Checked is a checkbox column, and each of the other grid columns holds text.
    ''' </summary>
    Friend WithEvents Checked As DataGridViewCheckBoxColumn
    Friend WithEvents colId As DataGridViewTextBoxColumn
    Friend WithEvents colDataWystawienia As DataGridViewTextBoxColumn
    Friend WithEvents colTerminPlatnosci As DataGridViewTextBoxColumn
    Friend WithEvents colNumer As DataGridViewTextBoxColumn
    Friend WithEvents colKlient As DataGridViewTextBoxColumn
    Friend WithEvents colEmail As DataGridViewTextBoxColumn
    Friend WithEvents colTelefon As DataGridViewTextBoxColumn
    Friend WithEvents colSpoznienie As DataGridViewTextBoxColumn
    Friend WithEvents colDopuszczalne As DataGridViewTextBoxColumn
    Friend WithEvents colDoSplaty As DataGridViewTextBoxColumn
    Friend WithEvents colWartosc As DataGridViewTextBoxColumn
    Friend WithEvents colWaluta As DataGridViewTextBoxColumn
    Friend WithEvents colOstatnieEmail As DataGridViewTextBoxColumn
    Friend WithEvents colOstatniSMS As DataGridViewTextBoxColumn
    Friend WithEvents ButtonMaximize As Button
    Friend WithEvents ButtonMinimize As Button
    Friend WithEvents ButtonClose As Button
    Friend WithEvents StatusBar As FormStatusBar
    Friend WithEvents selContactSource As ComboBox
    Friend WithEvents Label35 As Label

    ''' <summary>
    ''' This Declare statement binds to user32 by name; BringWindowToTop moves the given window to
    ''' the top of the Z order.
    ''' </summary>
    Private Declare Function BringWindowToTop Lib "user32" (ByVal hWnd As IntPtr) As IntPtr
    ''' <summary>
    ''' wParam and lParam are declared as Integer here, so only 32-bit values can be passed through
    ''' them.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("User32", EntryPoint:="SendMessage")>
    Private Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function
    <System.Runtime.InteropServices.DllImport("User32", EntryPoint:="ReleaseCapture")>
    Private Shared Function ReleaseCapture() As Boolean
    End Function
    ''' <summary>
    ''' SetLastError allows Marshal.GetLastWin32Error to be read after a False return, and
    ''' CharSet.Auto marshals the text as Unicode on current Windows.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("user32.dll", CharSet:=System.Runtime.InteropServices.CharSet.Auto, SetLastError:=True)>
    Private Shared Function SetWindowText(ByVal windowHandle As IntPtr, ByVal text As String) As Boolean
    End Function
End Class
End Namespace
