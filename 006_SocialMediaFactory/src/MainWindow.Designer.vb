<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class MainWindow
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.MainMenu = New System.Windows.Forms.MenuStrip()
        Me.ScreensMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImageUploaderMenu = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "ImageUploaderMenu", .Text = "Image uploader"}
        Me.FileUploaderMenu = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "FileUploaderMenu", .Text = "File uploader"}
        Me.HTMLUploaderMenu = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "HTMLUploaderMenu", .Text = "HTML uploader"}
        Me.CloudsLoginsMenu = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "CloudsLoginsMenu", .Text = "Cloud logins"}
        Me.EditBritetroMenu = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "EditBritetroMenu", .Text = "Page editor"}
        Me.PhotoEditorMenu = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "PhotoEditorMenu", .Text = "Photo editor"}
        Me.ZipRarExplorerMenu = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "ZipRarExplorerMenu", .Text = "Archive explorer"}
        Me.ShareMenu = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "ShareMenu", .Text = "Share"}
        Me.InsertWordMenu = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "InsertWordMenu", .Text = "Word HTML cleaner"}
        Me.Html2PDFMenu = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "Html2PDFMenu", .Text = "HTML to PDF"}
        Me.Html2pdfConverterMenu = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "Html2pdfConverterMenu", .Text = "Web page to PDF"}
        Me.SmallFunkMenu = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "SmallFunkMenu", .Text = "Small functions"}
        Me.PublishMenu = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "PublishMenu", .Text = "Publish"}
        Me.OpationsMenu = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "OpationsMenu", .Text = "Settings"}
        Me.ShortenerLinksTabs_Panel = New System.Windows.Forms.FlowLayoutPanel()
        Me.Tab_ShortenLinkToday_Btn = New Win8Buttons.Win8Button()
        Me.Tab_ShortenLink_Last7Days_Btn = New Win8Buttons.Win8Button()
        Me.Tab_ShortenLink_Last30Days_Btn = New Win8Buttons.Win8Button()
        Me.ShortenerLinks_CopySelectedLink = New System.Windows.Forms.Button()
        Me.ShortenerLink_Settings = New System.Windows.Forms.LinkLabel()
        Me.ShortenerLinksOptionPanel = New System.Windows.Forms.FlowLayoutPanel()
        Me.ShortenerLinks_OldLinks_CB = New System.Windows.Forms.CheckBox()
        Me.ShortenerLinks_NewLinks_CB = New System.Windows.Forms.CheckBox()
        Me.ShortenerLinks_FormMessage1 = New FormMessage()
        Me.ShortenerLinks_DGV = New ShortenerLinksGrid()
        Me.ShortenerLinks_DGV_OldLink = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ShortenerLinks_DGV_NewLink = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ShortenerLinks_DGV_Services = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ShortenerLinks_DGV_Date = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LoadingPanel_SLink = New System.Windows.Forms.Panel()
        CType(Me.ShortenerLinks_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMenu
        '
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ScreensMenu})
        Me.MainMenu.Name = "MainMenu"
        Me.ScreensMenu.Name = "ScreensMenu"
        Me.ScreensMenu.Text = "Screens"
        Me.ScreensMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImageUploaderMenu, Me.FileUploaderMenu, Me.HTMLUploaderMenu, Me.CloudsLoginsMenu, Me.EditBritetroMenu, Me.PhotoEditorMenu, Me.ZipRarExplorerMenu, Me.ShareMenu, Me.InsertWordMenu, Me.Html2PDFMenu, Me.Html2pdfConverterMenu, Me.SmallFunkMenu, Me.PublishMenu, Me.OpationsMenu})
        '
        'ShortenerLinksTabs_Panel
        '
        Me.ShortenerLinksTabs_Panel.Controls.AddRange(New System.Windows.Forms.Control() {Me.Tab_ShortenLinkToday_Btn, Me.Tab_ShortenLink_Last7Days_Btn, Me.Tab_ShortenLink_Last30Days_Btn, Me.ShortenerLinks_CopySelectedLink, Me.ShortenerLink_Settings})
        Me.ShortenerLinksTabs_Panel.Dock = System.Windows.Forms.DockStyle.Top
        Me.ShortenerLinksTabs_Panel.Height = 36
        Me.ShortenerLinksTabs_Panel.Name = "ShortenerLinksTabs_Panel"
        Me.Tab_ShortenLinkToday_Btn.Name = "Tab_ShortenLinkToday_Btn"
        Me.Tab_ShortenLinkToday_Btn.Size = New System.Drawing.Size(110, 28)
        Me.Tab_ShortenLinkToday_Btn.Text = "Today"
        Me.Tab_ShortenLink_Last7Days_Btn.Name = "Tab_ShortenLink_Last7Days_Btn"
        Me.Tab_ShortenLink_Last7Days_Btn.Size = New System.Drawing.Size(110, 28)
        Me.Tab_ShortenLink_Last7Days_Btn.Text = "Last 7 days"
        Me.Tab_ShortenLink_Last30Days_Btn.Name = "Tab_ShortenLink_Last30Days_Btn"
        Me.Tab_ShortenLink_Last30Days_Btn.Size = New System.Drawing.Size(110, 28)
        Me.Tab_ShortenLink_Last30Days_Btn.Text = "Last 30 days"
        Me.ShortenerLinks_CopySelectedLink.Name = "ShortenerLinks_CopySelectedLink"
        Me.ShortenerLinks_CopySelectedLink.Size = New System.Drawing.Size(140, 28)
        Me.ShortenerLinks_CopySelectedLink.Text = "Copy selected links"
        Me.ShortenerLink_Settings.AutoSize = True
        Me.ShortenerLink_Settings.Name = "ShortenerLink_Settings"
        Me.ShortenerLink_Settings.Text = "Settings"
        '
        'ShortenerLinksOptionPanel
        '
        Me.ShortenerLinksOptionPanel.Controls.AddRange(New System.Windows.Forms.Control() {Me.ShortenerLinks_OldLinks_CB, Me.ShortenerLinks_NewLinks_CB, Me.ShortenerLinks_FormMessage1})
        Me.ShortenerLinksOptionPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.ShortenerLinksOptionPanel.Height = 30
        Me.ShortenerLinksOptionPanel.Name = "ShortenerLinksOptionPanel"
        Me.ShortenerLinks_OldLinks_CB.AutoSize = True
        Me.ShortenerLinks_OldLinks_CB.Checked = True
        Me.ShortenerLinks_OldLinks_CB.Name = "ShortenerLinks_OldLinks_CB"
        Me.ShortenerLinks_OldLinks_CB.Text = "Original links"
        Me.ShortenerLinks_NewLinks_CB.AutoSize = True
        Me.ShortenerLinks_NewLinks_CB.Name = "ShortenerLinks_NewLinks_CB"
        Me.ShortenerLinks_NewLinks_CB.Text = "Short links"
        Me.ShortenerLinks_FormMessage1.AutoSize = True
        Me.ShortenerLinks_FormMessage1.Name = "ShortenerLinks_FormMessage1"
        Me.ShortenerLinks_FormMessage1.Visible = False
        '
        'ShortenerLinks_DGV
        '
        Me.ShortenerLinks_DGV.AllowUserToAddRows = False
        Me.ShortenerLinks_DGV.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.ShortenerLinks_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ShortenerLinks_DGV_OldLink, Me.ShortenerLinks_DGV_NewLink, Me.ShortenerLinks_DGV_Services, Me.ShortenerLinks_DGV_Date})
        Me.ShortenerLinks_DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ShortenerLinks_DGV.Name = "ShortenerLinks_DGV"
        Me.ShortenerLinks_DGV.ReadOnly = True
        Me.ShortenerLinks_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ShortenerLinks_DGV_OldLink.HeaderText = "Link"
        Me.ShortenerLinks_DGV_OldLink.Name = "ShortenerLinks_DGV_OldLink"
        Me.ShortenerLinks_DGV_NewLink.HeaderText = "Short link"
        Me.ShortenerLinks_DGV_NewLink.Name = "ShortenerLinks_DGV_NewLink"
        Me.ShortenerLinks_DGV_Services.HeaderText = "Service"
        Me.ShortenerLinks_DGV_Services.Name = "ShortenerLinks_DGV_Services"
        Me.ShortenerLinks_DGV_Date.HeaderText = "Date"
        Me.ShortenerLinks_DGV_Date.Name = "ShortenerLinks_DGV_Date"
        '
        'LoadingPanel_SLink
        '
        Me.LoadingPanel_SLink.Name = "LoadingPanel_SLink"
        Me.LoadingPanel_SLink.Size = New System.Drawing.Size(32, 32)
        Me.LoadingPanel_SLink.Visible = False
        '
        'MainWindow
        '
        Me.ClientSize = New System.Drawing.Size(900, 560)
        Me.Controls.Add(Me.LoadingPanel_SLink)
        Me.Controls.Add(Me.ShortenerLinks_DGV)
        Me.Controls.Add(Me.ShortenerLinksOptionPanel)
        Me.Controls.Add(Me.ShortenerLinksTabs_Panel)
        Me.Controls.Add(Me.MainMenu)
        Me.MainMenuStrip = Me.MainMenu
        Me.Name = "MainWindow"
        Me.Text = "Social Media Factory"
        CType(Me.ShortenerLinks_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
        Me._UserSelectedLinksCheckBox = Me.ShortenerLinks_OldLinks_CB
        AddHandler Me.Tab_ShortenLinkToday_Btn.Click, AddressOf Me.RefreshShortenUrlsHistory
        AddHandler Me.Tab_ShortenLink_Last7Days_Btn.Click, AddressOf Me.RefreshShortenUrlsHistory
        AddHandler Me.Tab_ShortenLink_Last30Days_Btn.Click, AddressOf Me.RefreshShortenUrlsHistory
        AddHandler Me.ShortenerLinks_CopySelectedLink.Click, AddressOf Me.ShortenerLinks_CopySelectedLink_Click
        AddHandler Me.ShortenerLink_Settings.Click, AddressOf Me.ShortenerLink_Settings_Click
        AddHandler Me.ShortenerLinks_OldLinks_CB.CheckedChanged, AddressOf Me.ShortenerLinksOption_CheckedChanged
        AddHandler Me.ShortenerLinks_NewLinks_CB.CheckedChanged, AddressOf Me.ShortenerLinksOption_CheckedChanged
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    Friend WithEvents MainMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents ScreensMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImageUploaderMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileUploaderMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HTMLUploaderMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloudsLoginsMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditBritetroMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PhotoEditorMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZipRarExplorerMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShareMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InsertWordMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Html2PDFMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Html2pdfConverterMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SmallFunkMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PublishMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpationsMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShortenerLinksTabs_Panel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Tab_ShortenLinkToday_Btn As Win8Buttons.Win8Button
    Friend WithEvents Tab_ShortenLink_Last7Days_Btn As Win8Buttons.Win8Button
    Friend WithEvents Tab_ShortenLink_Last30Days_Btn As Win8Buttons.Win8Button
    Friend WithEvents ShortenerLinks_CopySelectedLink As System.Windows.Forms.Button
    Friend WithEvents ShortenerLink_Settings As System.Windows.Forms.LinkLabel
    Friend WithEvents ShortenerLinksOptionPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents ShortenerLinks_OldLinks_CB As System.Windows.Forms.CheckBox
    Friend WithEvents ShortenerLinks_NewLinks_CB As System.Windows.Forms.CheckBox
    Friend WithEvents ShortenerLinks_FormMessage1 As FormMessage
    Friend WithEvents ShortenerLinks_DGV As ShortenerLinksGrid
    Friend WithEvents ShortenerLinks_DGV_OldLink As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ShortenerLinks_DGV_NewLink As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ShortenerLinks_DGV_Services As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ShortenerLinks_DGV_Date As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LoadingPanel_SLink As System.Windows.Forms.Panel
End Class
