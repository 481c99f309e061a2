<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each Friend WithEvents field lets this form's Handles clauses bind to the control, and
    ''' assigning a different control to the field moves those handlers from the old instance to the
    ''' new one.
    ''' </summary>
    Friend WithEvents llLogs As System.Windows.Forms.Label
    Friend WithEvents pSP_DeleteFiles As System.Windows.Forms.Panel
    Friend WithEvents llDeleteFiles As System.Windows.Forms.Label
    Friend WithEvents pSP_SecureFiles As System.Windows.Forms.Panel
    Friend WithEvents llSecureFiles As System.Windows.Forms.Label
    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents pButtons As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' LinkLabel raises LinkClicked when its link text is clicked, so llProtect, llOptions, llStop
    ''' and llStart act as clickable commands, unlike the plain Labels above.
    ''' </summary>
    Friend WithEvents llProtect As System.Windows.Forms.LinkLabel
    Friend WithEvents llOptions As System.Windows.Forms.LinkLabel
    Friend WithEvents llStop As System.Windows.Forms.LinkLabel
    Friend WithEvents llStart As System.Windows.Forms.LinkLabel
    Friend WithEvents picMain As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' The status area is a Panel holding Labels and a ProgressBar rather than a StatusStrip, so
    ''' its layout and text come from these child controls.
    ''' </summary>
    Friend WithEvents ssStatusbar As System.Windows.Forms.Panel
    Friend WithEvents pSideStatus As System.Windows.Forms.Panel
    Friend WithEvents ssFilesInList As System.Windows.Forms.Label
    Friend WithEvents ssStatus As System.Windows.Forms.Label
    ''' <summary>
    ''' A ProgressBar throws ArgumentOutOfRangeException for a Value outside Minimum..Maximum, so a
    ''' value worked out from a count has to be kept in that range. With the default range of 0 to
    ''' 100, 7 of 20 items done gives 7 * 100 \ 20 = 35.
    ''' </summary>
    Friend WithEvents ssProgress As System.Windows.Forms.ProgressBar
    Friend WithEvents pSearch As System.Windows.Forms.Panel
    ''' <summary>
    ''' A ComboBox's Text can be typed in or picked from its items, so code that reads cbSearch.Text
    ''' may get a value that is not in the list.
    ''' </summary>
    Friend WithEvents cbSearch As System.Windows.Forms.ComboBox
    Friend WithEvents bSearch As System.Windows.Forms.Button
    Friend WithEvents llSearch As System.Windows.Forms.Label
    Friend WithEvents mnuProtection As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuProtect As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuProtectLine1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuCreatePassword As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuProtectLine2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuReset As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pSP_ProgramSecurity As System.Windows.Forms.Panel
    Friend WithEvents llProgramSecurity As System.Windows.Forms.Label
    Friend WithEvents pProgramSecurity As System.Windows.Forms.Panel
    Friend WithEvents mnuSectionProgramSecurity As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A ContextMenuStrip appears only where it is assigned to a control's ContextMenuStrip
    ''' property or shown from code, and it closes when an item is clicked.
    ''' </summary>
    Friend WithEvents cmPrograms As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuAddProgram2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuStatusEnabled As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStatusDisabled As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuDelete4 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' In Details view a ListViewItem's text fills the first column and each SubItems entry fills
    ''' the column at that index, so SubItems(1) goes under the second ColumnHeader in Columns.
    ''' </summary>
    Friend WithEvents lstvPrograms As System.Windows.Forms.ListView
    Friend WithEvents chProgramName As System.Windows.Forms.ColumnHeader
    Friend WithEvents chExtension As System.Windows.Forms.ColumnHeader
    Friend WithEvents chStatus3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents mnuAddProgram As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCopy2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLine6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuLine8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuSelectAll2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLine9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuStart As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDF_Delete As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' These LinkLabels raise LinkClicked as well, which gives them their own click behaviour apart
    ''' from the section labels.
    ''' </summary>
    Friend WithEvents llNoDeleteFiles As System.Windows.Forms.LinkLabel
    Friend WithEvents llNoPrograms As System.Windows.Forms.LinkLabel
    Friend WithEvents llNoDirectories As System.Windows.Forms.LinkLabel
    Friend WithEvents llNoLogs As System.Windows.Forms.LinkLabel
    Friend WithEvents mnuPurchase As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' These are plain public fields, so any code with a reference to the form can read or
    ''' overwrite them; the Boolean starts as False and both Strings start as Nothing until
    ''' something assigns them.
    ''' </summary>
    Public bMenuMessageShown As Boolean
    Public strPasswordHint As String
    Public strPassword As String

End Class
