' Declares the main browser window's controls and the state it keeps between events, in the
' designer half of the partial Form1 class. The controls are a tab control, a main toolbar, a
' second toolbar named SBar, a menu bar, a context menu, a status strip with two progress bars,
' and four WinForms timers. The fields hold Gecko page elements, a history collection read from
' the application settings, a login manager, and public values other forms can reach. Construction
' runs the field initializers and then InitializeComponent, and Dispose tears down the components
' container before handing off to the base Form.
Imports System.Threading
Imports System.Xml.Serialization
Imports Gecko

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers declared with Handles clauses attach to whatever object each field
    ''' currently holds. Assigning a new control to one of these fields detaches the handlers from
    ''' the old object and attaches them to the new one. Friend access lets other code in the
    ''' assembly reach the controls directly.
    ''' </summary>
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DocumentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveDocumentAsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenDocumentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ForwardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RefreshToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StopToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PageFactFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Despite its name, this field is typed as ToolStripTextBox, so code using it gets text box
    ''' members such as Text and not combo box items.
    ''' </summary>
    Friend WithEvents ToolStripComboBox1 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripTextBox1 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ViewPageSourceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PageSetupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' System.Windows.Forms.Timer raises Tick on the UI thread, so its handlers can touch controls
    ''' without Invoke. The same holds for Timer2, fst and ttt.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' These are separate objects from the similarly named items without the 1 suffix, because a
    ''' ToolStripItem can belong to only one strip at a time. The same menu command therefore needs
    ''' its own instance on each menu or toolbar.
    ''' </summary>
    Friend WithEvents BackToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ForwardToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RefreshToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Sep1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StarThisPageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewPageSourceToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Sep4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PageFactFileToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Despite its name, ListBox1 is a ToolStripMenuItem, not a ListBox, so it exposes menu item
    ''' members only.
    ''' </summary>
    Friend WithEvents ListBox1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddOnsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClockToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextEditorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WebpagesToDoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveAsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Sep2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintPreviewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrintToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' The status strip carries two progress bars, ToolStripProgressBar1 and ToolStripProgressBar2,
    ''' which are distinct controls that can be updated independently.
    ''' </summary>
    Friend WithEvents ToolStripProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents HistoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton20 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripTextBox3 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripButton21 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripProgressBar2 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents AboutToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripButton22 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton23 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDropDownButton3 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripSeparator22 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator21 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator23 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StarThisPageToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetThisPageAsHomePageToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PageFactFileToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents LinkSep As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OpenLinkInNewTabToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyLinkLocationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FindToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FindToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FindToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CutToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectAllToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' SBar is a second ToolStrip, separate from ToolStrip1, so items placed on it are laid out and
    ''' shown independently of the main toolbar.
    ''' </summary>
    Friend WithEvents SBar As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ShowFullscreenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DownloadsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CopyImageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyImageLocationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents fst As System.Windows.Forms.Timer
    Friend WithEvents ttt As System.Windows.Forms.Timer
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents CreditsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowDetailedHistoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SettingsToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WebpagesToDoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem

    Dim menuImage As Image
    Dim toolsImage As Image
    Dim statusImage As Image
    Dim Ele As GeckoHtmlElement
    Dim img As GeckoHtmlElementCollection
    ''' <summary>
    ''' The setting is read once, by a field initializer that runs before InitializeComponent. If
    ''' the History setting is later assigned a different collection, this field still refers to the
    ''' one it captured here.
    ''' </summary>
    Dim back As System.Collections.Specialized.StringCollection = My.Settings.History
    Dim EP As GeckoHtmlElement
    ''' <summary>
    ''' Point is a value type, so poit and pt start at (0, 0), not Nothing, until they are assigned.
    ''' </summary>
    Dim poit As Point
    ''' <summary>
    ''' The brackets make int an escaped identifier. It is Public and starts at zero, so other forms
    ''' can read and change it.
    ''' </summary>
    Public [int] As Integer = 0
    ''' <summary>
    ''' A Byte holds 0 to 255. Under Visual Basic's default overflow checking, incrementing it past
    ''' 255 raises an OverflowException instead of wrapping to 0.
    ''' </summary>
    Private ttc As Byte = 0
    Dim ff As Boolean
    Dim fc As Boolean
    Dim downloads As Form
    Dim mouse As String
    ''' <summary>
    ''' Public and Nothing until assigned, so callers must check for Nothing before using it.
    ''' </summary>
    Public loginManager As Gecko.nsILoginManager
    Dim pff As Form
    Dim nvurl As String = "" ' This will hold the next url.
    Dim pt As Point
    ''' <summary>
    ''' Public and Nothing until assigned. Any form that uses it must assign it first.
    ''' </summary>
    Public txtlb As ListBox

    ''' <summary>
    ''' Field initializers for back, int, ttc and nvurl run before this body, so they are already
    ''' set while InitializeComponent builds the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Dispose(True) comes from an explicit Dispose call, while a False value comes from
        ' finalization, where other managed objects must not be touched; hence the check of
        ' disposing.
        Try
            If disposing AndAlso components IsNot Nothing Then
                ' Disposing the container releases every component that was added to it. Controls
                ' stay owned by the form and are released by the base class.
                components.Dispose()
            End If
        Finally
            ' Placing this call in Finally makes the base Form release its handle and child
            ' controls even if disposing the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
