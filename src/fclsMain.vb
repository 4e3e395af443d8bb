Imports System.Management
Imports SP_LINK.Download_Manager
Imports SP_LINK.clsGlobals

Partial Class fclsMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Friend lets any type in this assembly reach these controls directly. WithEvents lets
    ''' handlers in this partial class attach through Handles clauses, so renaming a field means
    ''' renaming every Handles clause that names it.
    ''' </summary>
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox14 As System.Windows.Forms.PictureBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    ''' <summary>
    ''' ToolStripStatusLabel is a ToolStripItem, not a Control, so it never appears in the form's
    ''' Controls collection; code reaches it only through this field or through the Items of the
    ''' strip that holds it.
    ''' </summary>
    Friend WithEvents statSiteName As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents statStatus As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' One ToolTip component serves many controls: each control's tip text is stored against that
    ''' control through SetToolTip, and the ToolTip itself is not placed on the form.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' WithEvents also applies to menu items, so their Click handlers can be wired by name; keep
    ''' each field name in step with its handlers.
    ''' </summary>
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Reassigning a WithEvents field detaches its Handles-wired handlers from the old item and
    ''' attaches them to the new one, so swapping in a different menu item at run time keeps its
    ''' Click handling.
    ''' </summary>
    Friend WithEvents mnuSite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSiteNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSiteOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSiteSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSiteSaveAs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUnitConfig As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuConfigNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuConfigOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuConfigSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuConfigSaveAs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSaveAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConnectToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuConnect As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDisconnect As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAutoDisconect As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PerformanceDataToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDownloadAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDownloadTodays As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCustomDownload As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDisconectOnDownloadCompletion As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAboutSP_LINK As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSPLINKSupportWebPage As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Declaring the menu item fields shows nothing by themselves; an item appears only once it
    ''' sits in this strip's item tree, directly or under a parent item's DropDownItems.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    ''' <summary>
    ''' A TabPage shows only while it is in a TabControl's TabPages collection, and setting its
    ''' Visible property does not hide its tab. Hiding a page therefore means removing it from that
    ''' collection and inserting it again later.
    ''' </summary>
    Friend WithEvents MainTabControl As System.Windows.Forms.TabControl
    Friend WithEvents tabSite As System.Windows.Forms.TabPage
    Friend WithEvents SiteTabControl As System.Windows.Forms.TabControl
    Friend WithEvents tabInverterInSIteTab As System.Windows.Forms.TabPage
    Friend WithEvents btnAssociateExistingConfig As System.Windows.Forms.Button
    Friend WithEvents lblConfigFileWhichIsAssociatedToCurrentSite As System.Windows.Forms.Label
    ''' <summary>
    ''' A TextBox's Text is never Nothing: an empty box returns an empty string, so checks on this
    ''' field should test for emptiness rather than for Nothing.
    ''' </summary>
    Friend WithEvents tbConfigFileWhichIsAssociatedToCurrentSite As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A DateTimePicker always holds a date, so a site without a recorded installation date still
    ''' shows one.
    ''' </summary>
    Friend WithEvents dtpInstallationDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblInstallationDate As System.Windows.Forms.Label
    Friend WithEvents lblSerialNumber As System.Windows.Forms.Label
    Friend WithEvents tbSerialNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblInveterModel As System.Windows.Forms.Label
    ''' <summary>
    ''' Selecting a page through SelectedIndex depends on the order of pages in TabPages. Selecting
    ''' it by assigning this field to SelectedTab keeps working when pages are reordered.
    ''' </summary>
    Friend WithEvents tabConnection As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Labels do not take focus. When a label's text carries an ampersand mnemonic, pressing that
    ''' key moves focus to the next control in tab order, so the tab order of these labels against
    ''' their inputs matters.
    ''' </summary>
    Friend WithEvents lblComPortAstrix As System.Windows.Forms.Label
    Friend WithEvents lblConnectionTypeAstrix As System.Windows.Forms.Label
    Friend WithEvents lblModemPhoneNumber As System.Windows.Forms.Label
End Class
