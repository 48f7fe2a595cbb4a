' Shows a dialog grid of symbols and inserts the chosen one into an MstHtmlEditor. The caller
' passes the editor in through SetEditor. On Load the grid is rebuilt from strSymbols. The
' double-click handler and the Insert button both take the current cell's Tag character and pass
' it to the editor's InsertSymbol, then relabel the cancel button with strClose.
Imports WYSIWYG.HtmlEditorControl

Namespace ns8
Partial Friend Class frmSymbol
    Private _editor As MstHtmlEditor
    ''' <summary>
    ''' Code points packed as four hexadecimal digits each, with no separators; Load reads them in
    ''' four-character slices, and integer division there ignores any trailing partial group.
    ''' </summary>
    Private strSymbols As String = "00a000a100a200a300a400a500a600a700a800a900aa00ab00ac00ad00ae00af00b000b100b200b300b400b500b600b700b800b900ba00bb00bc00bd00be00bf00c000c100c200c300c400c500c600c700c800c900ca00cb00cc00cd00ce00cf00d000d100d200d300d400d500d600d700d800d900da00db00dc00dd00de00df00e000e100e200e300e400e500e600e700e800e900ea00eb00ec00ed00ee00ef00f000f100f200f300f400f500f600f700f800f900fa00fb00fc00fd00fe00ff01010113011b012b01440148014d0152015301600161016b0178019201ce01d001d201d401d601d801da01dc01f90251026102c602c702c902ca02cb02d902dc039103920393039403950396039703980399039a039b039c039d039e039f03a003a103a203a303a403a503a603a703a803a903b103b203b303b403b503b603b703b803b903ba03bb03bc03bd03be03bf03c003c103c303c403c503c603c703c803c904010410041104120413041404150416041704180419041a041b041c041d041e041f0420042104220423042404250426042704280429042a042b042c042d042e042f0430043104320433043404350436043704380439043a043b043c043d043e043f0440044104420443044404450446044704480449044a044b044c044d044e044f04511e3f2010201320142015201620182019201a201c201d201e2020202120222025202620302032203320352039203a203b20ac2103210521092116212121222160216121622163216421652166216721682169216a216b2170217121722173217421752176217721782179219021912192219321962197219821992208220f22112215221a221d221e221f222022232225222722282229222a222b222e2234223522362237223d2248224c2252226022612264226522662267226e226f2295229922a522bf23122460246124622463246424652466246724682469247424752476247724782479247a247b247c247d247e247f2480248124822483248424852486248724882489248a248b248c248d248e248f2490249124922493249424952496249724982499249a249b"
    ''' <summary>
    ''' Captions for the cancel button: Load sets strCancel, and each insert switches it to
    ''' strClose.
    ''' </summary>
    Private strClose As String = "Close"
    Private strCancel As String = "Cancel"

#Region "Form Methods"
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' frmSymbol_Load has no Handles clause, so it is attached here; without this line the grid
        ' would stay empty.
        AddHandler Load, AddressOf frmSymbol_Load
    End Sub
    ''' <summary>
    ''' Must be called before either insert handler runs, since both call into _editor.
    ''' </summary>
    Public Sub SetEditor(ByVal p_Editor As MstHtmlEditor)
        _editor = p_Editor
    End Sub
#End Region

#Region "Events"
    ''' <summary>
    ''' Fills the grid with the symbols of strSymbols (four hex digits each), 16 to a row. Each
    ''' cell shows its character and keeps it in Tag for the insert handlers.
    ''' </summary>
    Private Sub frmSymbol_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Const columnCount As Integer = 16
        gridSymbols.Rows.Clear()
        gridSymbols.Columns.Clear()
        gridSymbols.AllowUserToAddRows = False
        gridSymbols.AllowUserToDeleteRows = False
        gridSymbols.AllowUserToResizeColumns = False
        gridSymbols.AllowUserToResizeRows = False
        gridSymbols.ReadOnly = True
        gridSymbols.RowHeadersVisible = False
        gridSymbols.ColumnHeadersVisible = False
        gridSymbols.SelectionMode = DataGridViewSelectionMode.CellSelect
        gridSymbols.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        gridSymbols.DefaultCellStyle.Font = New Font("Arial Unicode MS", 12.0!)
        For column As Integer = 1 To columnCount
            gridSymbols.Columns.Add("col" & column, "")
            ' Integer division shares the width left beside a vertical scroll bar among the
            ' columns; for example, a client width of 500 with a 17-pixel scroll bar gives each
            ' column 483 \ 16 = 30 pixels.
            gridSymbols.Columns(column - 1).Width = (gridSymbols.ClientSize.Width - SystemInformation.VerticalScrollBarWidth) \ columnCount
        Next
        Dim symbolCount As Integer = strSymbols.Length \ 4
        ' Each pass builds one row from a run of up to 16 symbols; with 40 symbols, rows start at
        ' 0, 16 and 32.
        For first As Integer = 0 To symbolCount - 1 Step columnCount
            Dim row As DataGridViewRow = gridSymbols.Rows(gridSymbols.Rows.Add())
            row.Height = 26
            For column As Integer = 0 To columnCount - 1
                ' The last row can be short: in that 40-symbol case its cells 8 to 15 get no value
                ' or Tag.
                If first + column >= symbolCount Then Exit For
                ' Parses the four-character slice as base 16 and turns that value into a UTF-16
                ' character.
                Dim symbol As Char = ChrW(Convert.ToInt32(strSymbols.Substring((first + column) * 4, 4), 16))
                row.Cells(column).Value = symbol.ToString
                row.Cells(column).Tag = symbol
            Next
        Next
        ' Selects the first symbol so the Insert button has a current cell to read before any
        ' click.
        gridSymbols.CurrentCell = gridSymbols.Rows(0).Cells(0)
        btnCancel.Text = strCancel
    End Sub

    Private Sub gridSymbols_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
        Handles gridSymbols.CellDoubleClick
        ' The form is not closed here, so several symbols can be inserted one after another.
        _editor.InsertSymbol((Convert.ToChar(gridSymbols.CurrentCell.Tag)))
        btnCancel.Text = strClose
    End Sub

    Private Sub btnInsert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnInsert.Click
        ' Same insert as the double-click, taken from whichever cell is current.
        _editor.InsertSymbol((Convert.ToChar(gridSymbols.CurrentCell.Tag)))
        btnCancel.Text = strClose
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnCancel.Click
        ' Only closes the dialog; nothing inserted earlier is undone here.
        Me.Close()
    End Sub
#End Region

End Class
End Namespace
