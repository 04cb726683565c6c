<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Main
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ID")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("P1")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("P2")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("P3")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("P4")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("P5")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("P6")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("P7")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("P8")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("P9")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraDataColumn1 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("ID")
        Dim UltraDataColumn2 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("P1")
        Dim UltraDataColumn3 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("P2")
        Dim UltraDataColumn4 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("P3")
        Dim UltraDataColumn5 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("P4")
        Dim UltraDataColumn6 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("P5")
        Dim UltraDataColumn7 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("P6")
        Dim UltraDataColumn8 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("P7")
        Dim UltraDataColumn9 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("P8")
        Dim UltraDataColumn10 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("P9")
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Main))
        Me.RaceCardGrid = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.RaceCardGridSource = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.cmdFilter = New Infragistics.Win.Misc.UltraButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmdClear = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.numFilter = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.cmdAdd = New Infragistics.Win.Misc.UltraButton()
        Me.cmdDelete = New Infragistics.Win.Misc.UltraButton()
        Me.cmdUpdate = New Infragistics.Win.Misc.UltraButton()
        Me.optCardSet = New Infragistics.Win.UltraWinEditors.UltraOptionSet()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.cmdAnalyseAll = New Infragistics.Win.Misc.UltraButton()
        Me.UC_RaceCard1 = New RaceProfiler.UC_RaceCard()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chkPreviousOnly = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdAnalyse = New Infragistics.Win.Misc.UltraButton()
        Me.numMatchLevels = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.cmdAnalyseLevelMovement = New Infragistics.Win.Misc.UltraButton()
        Me.cmdAnalyseMovement = New Infragistics.Win.Misc.UltraButton()
        Me.cmdAnalyseLevels = New Infragistics.Win.Misc.UltraButton()
        Me.cmdAnalyseForesight = New Infragistics.Win.Misc.UltraButton()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.chkNoBet = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtStake = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdBalance = New Infragistics.Win.Misc.UltraButton()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.txtFind = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdFind = New Infragistics.Win.Misc.UltraButton()
        Me.tabOutput = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.txtAnalysis = New System.Windows.Forms.TextBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.BalanceSheetBrowser = New System.Windows.Forms.WebBrowser()
        Me.chkBalance8 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkBalance9 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        CType(Me.RaceCardGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RaceCardGridSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.numFilter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optCardSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.chkPreviousOnly, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMatchLevels, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.chkNoBet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStake, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.txtFind, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabOutput.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.chkBalance8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBalance9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RaceCardGrid
        '
        Me.RaceCardGrid.DataSource = Me.RaceCardGridSource
        Appearance1.BackColor = System.Drawing.SystemColors.Window
        Appearance1.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.RaceCardGrid.DisplayLayout.Appearance = Appearance1
        UltraGridBand1.CardSettings.LabelWidth = 74
        UltraGridBand1.CardSettings.Width = 73
        UltraGridBand1.CardView = True
        UltraGridColumn1.Header.VisiblePosition = 9
        UltraGridColumn2.Header.VisiblePosition = 0
        UltraGridColumn2.Width = 28
        UltraGridColumn3.Header.VisiblePosition = 1
        UltraGridColumn3.Width = 27
        UltraGridColumn4.Header.VisiblePosition = 2
        UltraGridColumn4.Width = 28
        UltraGridColumn5.Header.VisiblePosition = 3
        UltraGridColumn5.Width = 39
        UltraGridColumn6.Header.VisiblePosition = 4
        UltraGridColumn6.Width = 22
        UltraGridColumn7.Header.VisiblePosition = 5
        UltraGridColumn7.Width = 32
        UltraGridColumn8.Header.VisiblePosition = 6
        UltraGridColumn8.Width = 28
        UltraGridColumn9.Header.VisiblePosition = 7
        UltraGridColumn9.Width = 21
        UltraGridColumn10.Header.VisiblePosition = 8
        UltraGridColumn10.Width = 26
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10})
        Me.RaceCardGrid.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.RaceCardGrid.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.RaceCardGrid.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance2.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance2.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance2.BorderColor = System.Drawing.SystemColors.Window
        Me.RaceCardGrid.DisplayLayout.GroupByBox.Appearance = Appearance2
        Appearance3.ForeColor = System.Drawing.SystemColors.GrayText
        Me.RaceCardGrid.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance3
        Me.RaceCardGrid.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.RaceCardGrid.DisplayLayout.GroupByBox.Hidden = True
        Appearance4.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance4.BackColor2 = System.Drawing.SystemColors.Control
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance4.ForeColor = System.Drawing.SystemColors.GrayText
        Me.RaceCardGrid.DisplayLayout.GroupByBox.PromptAppearance = Appearance4
        Me.RaceCardGrid.DisplayLayout.MaxColScrollRegions = 1
        Me.RaceCardGrid.DisplayLayout.MaxRowScrollRegions = 1
        Appearance5.BackColor = System.Drawing.SystemColors.Window
        Appearance5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RaceCardGrid.DisplayLayout.Override.ActiveCellAppearance = Appearance5
        Me.RaceCardGrid.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.RaceCardGrid.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.RaceCardGrid.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.Synchronized
        Me.RaceCardGrid.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.RaceCardGrid.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        Me.RaceCardGrid.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.RaceCardGrid.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.RaceCardGrid.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance6.BackColor = System.Drawing.SystemColors.Window
        Me.RaceCardGrid.DisplayLayout.Override.CardAreaAppearance = Appearance6
        Appearance7.BorderColor = System.Drawing.Color.Silver
        Appearance7.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.RaceCardGrid.DisplayLayout.Override.CellAppearance = Appearance7
        Me.RaceCardGrid.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.RaceCardGrid.DisplayLayout.Override.CellPadding = 0
        Me.RaceCardGrid.DisplayLayout.Override.ColumnSizingArea = Infragistics.Win.UltraWinGrid.ColumnSizingArea.EntireColumn
        Appearance8.BackColor = System.Drawing.SystemColors.Control
        Appearance8.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance8.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance8.BorderColor = System.Drawing.SystemColors.Window
        Me.RaceCardGrid.DisplayLayout.Override.GroupByRowAppearance = Appearance8
        Appearance9.TextHAlignAsString = "Left"
        Me.RaceCardGrid.DisplayLayout.Override.HeaderAppearance = Appearance9
        Me.RaceCardGrid.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.RaceCardGrid.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance10.BackColor = System.Drawing.SystemColors.Window
        Appearance10.BorderColor = System.Drawing.Color.Silver
        Me.RaceCardGrid.DisplayLayout.Override.RowAppearance = Appearance10
        Me.RaceCardGrid.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.RaceCardGrid.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.RaceCardGrid.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.RaceCardGrid.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Appearance11.BackColor = System.Drawing.SystemColors.ControlLight
        Me.RaceCardGrid.DisplayLayout.Override.TemplateAddRowAppearance = Appearance11
        Me.RaceCardGrid.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.RaceCardGrid.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.RaceCardGrid.DisplayLayout.UseFixedHeaders = True
        Me.RaceCardGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RaceCardGrid.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RaceCardGrid.Location = New System.Drawing.Point(3, 3)
        Me.RaceCardGrid.Name = "RaceCardGrid"
        Me.RaceCardGrid.Size = New System.Drawing.Size(836, 281)
        Me.RaceCardGrid.TabIndex = 1
        Me.RaceCardGrid.Text = "UltraGrid1"
        '
        'RaceCardGridSource
        '
        UltraDataColumn2.AllowDBNull = Infragistics.Win.DefaultableBoolean.[False]
        Me.RaceCardGridSource.Band.Columns.AddRange(New Object() {UltraDataColumn1, UltraDataColumn2, UltraDataColumn3, UltraDataColumn4, UltraDataColumn5, UltraDataColumn6, UltraDataColumn7, UltraDataColumn8, UltraDataColumn9, UltraDataColumn10})
        '
        'cmdFilter
        '
        Me.cmdFilter.Location = New System.Drawing.Point(120, 24)
        Me.cmdFilter.Name = "cmdFilter"
        Me.cmdFilter.Size = New System.Drawing.Size(75, 23)
        Me.cmdFilter.TabIndex = 1
        Me.cmdFilter.Text = "Filter"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmdClear)
        Me.GroupBox1.Controls.Add(Me.UltraLabel1)
        Me.GroupBox1.Controls.Add(Me.numFilter)
        Me.GroupBox1.Controls.Add(Me.cmdFilter)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 285)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(201, 95)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Card Filter"
        '
        'cmdClear
        '
        Me.cmdClear.Location = New System.Drawing.Point(120, 53)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.Size = New System.Drawing.Size(75, 23)
        Me.cmdClear.TabIndex = 2
        Me.cmdClear.Text = "Clear Filter"
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Location = New System.Drawing.Point(7, 29)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(48, 23)
        Me.UltraLabel1.TabIndex = 4
        Me.UltraLabel1.Text = "Places"
        '
        'numFilter
        '
        Me.numFilter.Location = New System.Drawing.Point(67, 25)
        Me.numFilter.MaskInput = "n"
        Me.numFilter.MaxValue = 8
        Me.numFilter.MinValue = 1
        Me.numFilter.Name = "numFilter"
        Me.numFilter.Size = New System.Drawing.Size(43, 21)
        Me.numFilter.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.numFilter.TabIndex = 0
        Me.numFilter.Value = 6
        '
        'cmdAdd
        '
        Me.cmdAdd.Location = New System.Drawing.Point(13, 85)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(201, 23)
        Me.cmdAdd.TabIndex = 2
        Me.cmdAdd.Text = "Add Card"
        '
        'cmdDelete
        '
        Me.cmdDelete.Location = New System.Drawing.Point(47, 50)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(75, 23)
        Me.cmdDelete.TabIndex = 1
        Me.cmdDelete.Text = "Delete"
        '
        'cmdUpdate
        '
        Me.cmdUpdate.Location = New System.Drawing.Point(47, 21)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(75, 23)
        Me.cmdUpdate.TabIndex = 0
        Me.cmdUpdate.Text = "Update"
        '
        'optCardSet
        '
        Me.optCardSet.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Appearance12.TextHAlignAsString = "Right"
        Me.optCardSet.ItemAppearance = Appearance12
        ValueListItem1.DataValue = 8
        ValueListItem1.DisplayText = "8 Horses"
        ValueListItem2.DataValue = 9
        ValueListItem2.DisplayText = "9 Horses"
        Me.optCardSet.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem1, ValueListItem2})
        Me.optCardSet.ItemSpacingVertical = 5
        Me.optCardSet.Location = New System.Drawing.Point(16, 19)
        Me.optCardSet.Name = "optCardSet"
        Me.optCardSet.Size = New System.Drawing.Size(98, 41)
        Me.optCardSet.TabIndex = 8
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cmdAnalyseAll)
        Me.GroupBox3.Controls.Add(Me.UC_RaceCard1)
        Me.GroupBox3.Location = New System.Drawing.Point(224, 13)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(430, 373)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Selected Card"
        '
        'cmdAnalyseAll
        '
        Me.cmdAnalyseAll.Location = New System.Drawing.Point(331, 51)
        Me.cmdAnalyseAll.Name = "cmdAnalyseAll"
        Me.cmdAnalyseAll.Size = New System.Drawing.Size(92, 23)
        Me.cmdAnalyseAll.TabIndex = 7
        Me.cmdAnalyseAll.Text = "Analyse All"
        '
        'UC_RaceCard1
        '
        Me.UC_RaceCard1.Location = New System.Drawing.Point(3, 19)
        Me.UC_RaceCard1.Name = "UC_RaceCard1"
        Me.UC_RaceCard1.Size = New System.Drawing.Size(420, 348)
        Me.UC_RaceCard1.TabIndex = 3
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkPreviousOnly)
        Me.GroupBox2.Controls.Add(Me.UltraLabel2)
        Me.GroupBox2.Controls.Add(Me.cmdAnalyse)
        Me.GroupBox2.Controls.Add(Me.numMatchLevels)
        Me.GroupBox2.Location = New System.Drawing.Point(666, 13)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(173, 111)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Card Analysis"
        '
        'chkPreviousOnly
        '
        Me.chkPreviousOnly.Location = New System.Drawing.Point(6, 41)
        Me.chkPreviousOnly.Name = "chkPreviousOnly"
        Me.chkPreviousOnly.Size = New System.Drawing.Size(120, 33)
        Me.chkPreviousOnly.TabIndex = 6
        Me.chkPreviousOnly.Text = "Previous races only"
        '
        'UltraLabel2
        '
        Me.UltraLabel2.Location = New System.Drawing.Point(5, 23)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(78, 23)
        Me.UltraLabel2.TabIndex = 4
        Me.UltraLabel2.Text = "Match Levels"
        '
        'cmdAnalyse
        '
        Me.cmdAnalyse.Location = New System.Drawing.Point(47, 80)
        Me.cmdAnalyse.Name = "cmdAnalyse"
        Me.cmdAnalyse.Size = New System.Drawing.Size(75, 23)
        Me.cmdAnalyse.TabIndex = 1
        Me.cmdAnalyse.Text = "Analyse!"
        '
        'numMatchLevels
        '
        Me.numMatchLevels.Location = New System.Drawing.Point(84, 19)
        Me.numMatchLevels.MaskInput = "n"
        Me.numMatchLevels.MaxValue = 8
        Me.numMatchLevels.MinValue = 1
        Me.numMatchLevels.Name = "numMatchLevels"
        Me.numMatchLevels.Size = New System.Drawing.Size(44, 21)
        Me.numMatchLevels.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.numMatchLevels.TabIndex = 0
        Me.numMatchLevels.Value = 3
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.optCardSet)
        Me.GroupBox4.Location = New System.Drawing.Point(13, 13)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(201, 66)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Select Card Set"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GroupBox8)
        Me.Panel1.Controls.Add(Me.GroupBox7)
        Me.Panel1.Controls.Add(Me.GroupBox6)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.GroupBox5)
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Controls.Add(Me.cmdAdd)
        Me.Panel1.Controls.Add(Me.GroupBox4)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(850, 395)
        Me.Panel1.TabIndex = 11
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.cmdAnalyseLevelMovement)
        Me.GroupBox8.Controls.Add(Me.cmdAnalyseMovement)
        Me.GroupBox8.Controls.Add(Me.cmdAnalyseLevels)
        Me.GroupBox8.Controls.Add(Me.cmdAnalyseForesight)
        Me.GroupBox8.Location = New System.Drawing.Point(666, 134)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(173, 145)
        Me.GroupBox8.TabIndex = 8
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Full Analysis"
        '
        'cmdAnalyseLevelMovement
        '
        Me.cmdAnalyseLevelMovement.Location = New System.Drawing.Point(8, 109)
        Me.cmdAnalyseLevelMovement.Name = "cmdAnalyseLevelMovement"
        Me.cmdAnalyseLevelMovement.Size = New System.Drawing.Size(159, 23)
        Me.cmdAnalyseLevelMovement.TabIndex = 4
        Me.cmdAnalyseLevelMovement.Text = "Analyse by Level/Movement"
        '
        'cmdAnalyseMovement
        '
        Me.cmdAnalyseMovement.Location = New System.Drawing.Point(8, 79)
        Me.cmdAnalyseMovement.Name = "cmdAnalyseMovement"
        Me.cmdAnalyseMovement.Size = New System.Drawing.Size(159, 23)
        Me.cmdAnalyseMovement.TabIndex = 3
        Me.cmdAnalyseMovement.Text = "Analyse by Movement"
        '
        'cmdAnalyseLevels
        '
        Me.cmdAnalyseLevels.Location = New System.Drawing.Point(8, 50)
        Me.cmdAnalyseLevels.Name = "cmdAnalyseLevels"
        Me.cmdAnalyseLevels.Size = New System.Drawing.Size(159, 23)
        Me.cmdAnalyseLevels.TabIndex = 2
        Me.cmdAnalyseLevels.Text = "Analyse by Levels"
        '
        'cmdAnalyseForesight
        '
        Me.cmdAnalyseForesight.Location = New System.Drawing.Point(8, 21)
        Me.cmdAnalyseForesight.Name = "cmdAnalyseForesight"
        Me.cmdAnalyseForesight.Size = New System.Drawing.Size(159, 23)
        Me.cmdAnalyseForesight.TabIndex = 1
        Me.cmdAnalyseForesight.Text = "Analyse Foresight"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.chkBalance9)
        Me.GroupBox7.Controls.Add(Me.chkBalance8)
        Me.GroupBox7.Controls.Add(Me.chkNoBet)
        Me.GroupBox7.Controls.Add(Me.txtStake)
        Me.GroupBox7.Controls.Add(Me.UltraLabel4)
        Me.GroupBox7.Controls.Add(Me.cmdBalance)
        Me.GroupBox7.Location = New System.Drawing.Point(13, 176)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(201, 103)
        Me.GroupBox7.TabIndex = 5
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Balance Sheet"
        '
        'chkNoBet
        '
        Me.chkNoBet.Location = New System.Drawing.Point(53, 74)
        Me.chkNoBet.Name = "chkNoBet"
        Me.chkNoBet.Size = New System.Drawing.Size(120, 20)
        Me.chkNoBet.TabIndex = 5
        Me.chkNoBet.Text = "Include No-Bet"
        '
        'txtStake
        '
        Me.txtStake.Location = New System.Drawing.Point(53, 19)
        Me.txtStake.Name = "txtStake"
        Me.txtStake.Size = New System.Drawing.Size(50, 21)
        Me.txtStake.TabIndex = 0
        Me.txtStake.Text = "5"
        '
        'UltraLabel4
        '
        Me.UltraLabel4.Location = New System.Drawing.Point(5, 23)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(42, 23)
        Me.UltraLabel4.TabIndex = 4
        Me.UltraLabel4.Text = "Stake"
        '
        'cmdBalance
        '
        Me.cmdBalance.Location = New System.Drawing.Point(109, 18)
        Me.cmdBalance.Name = "cmdBalance"
        Me.cmdBalance.Size = New System.Drawing.Size(75, 23)
        Me.cmdBalance.TabIndex = 1
        Me.cmdBalance.Text = "Calculate"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.cmdDelete)
        Me.GroupBox6.Controls.Add(Me.cmdUpdate)
        Me.GroupBox6.Location = New System.Drawing.Point(666, 300)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(173, 86)
        Me.GroupBox6.TabIndex = 7
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Card Actions"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.txtFind)
        Me.GroupBox5.Controls.Add(Me.UltraLabel3)
        Me.GroupBox5.Controls.Add(Me.cmdFind)
        Me.GroupBox5.Location = New System.Drawing.Point(13, 114)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(201, 56)
        Me.GroupBox5.TabIndex = 3
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Find Card"
        '
        'txtFind
        '
        Me.txtFind.Location = New System.Drawing.Point(35, 19)
        Me.txtFind.Name = "txtFind"
        Me.txtFind.Size = New System.Drawing.Size(68, 21)
        Me.txtFind.TabIndex = 0
        '
        'UltraLabel3
        '
        Me.UltraLabel3.Location = New System.Drawing.Point(5, 23)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(42, 23)
        Me.UltraLabel3.TabIndex = 4
        Me.UltraLabel3.Text = "ID"
        '
        'cmdFind
        '
        Me.cmdFind.Location = New System.Drawing.Point(109, 18)
        Me.cmdFind.Name = "cmdFind"
        Me.cmdFind.Size = New System.Drawing.Size(75, 23)
        Me.cmdFind.TabIndex = 1
        Me.cmdFind.Text = "Find"
        '
        'tabOutput
        '
        Me.tabOutput.Controls.Add(Me.TabPage1)
        Me.tabOutput.Controls.Add(Me.TabPage2)
        Me.tabOutput.Controls.Add(Me.TabPage3)
        Me.tabOutput.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabOutput.Location = New System.Drawing.Point(0, 395)
        Me.tabOutput.Name = "tabOutput"
        Me.tabOutput.SelectedIndex = 0
        Me.tabOutput.Size = New System.Drawing.Size(850, 313)
        Me.tabOutput.TabIndex = 12
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.RaceCardGrid)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(842, 287)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Race cards"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.txtAnalysis)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(842, 287)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Analysis"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'txtAnalysis
        '
        Me.txtAnalysis.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtAnalysis.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnalysis.Location = New System.Drawing.Point(3, 3)
        Me.txtAnalysis.Multiline = True
        Me.txtAnalysis.Name = "txtAnalysis"
        Me.txtAnalysis.ReadOnly = True
        Me.txtAnalysis.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtAnalysis.Size = New System.Drawing.Size(836, 281)
        Me.txtAnalysis.TabIndex = 0
        Me.txtAnalysis.WordWrap = False
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.BalanceSheetBrowser)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(842, 287)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Balance Sheet"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'BalanceSheetBrowser
        '
        Me.BalanceSheetBrowser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BalanceSheetBrowser.Location = New System.Drawing.Point(0, 0)
        Me.BalanceSheetBrowser.MinimumSize = New System.Drawing.Size(20, 20)
        Me.BalanceSheetBrowser.Name = "BalanceSheetBrowser"
        Me.BalanceSheetBrowser.Size = New System.Drawing.Size(842, 287)
        Me.BalanceSheetBrowser.TabIndex = 0
        '
        'chkBalance8
        '
        Me.chkBalance8.Location = New System.Drawing.Point(53, 47)
        Me.chkBalance8.Name = "chkBalance8"
        Me.chkBalance8.Size = New System.Drawing.Size(61, 20)
        Me.chkBalance8.TabIndex = 6
        Me.chkBalance8.Text = "8 Horse"
        '
        'chkBalance9
        '
        Me.chkBalance9.Location = New System.Drawing.Point(120, 47)
        Me.chkBalance9.Name = "chkBalance9"
        Me.chkBalance9.Size = New System.Drawing.Size(75, 20)
        Me.chkBalance9.TabIndex = 7
        Me.chkBalance9.Text = "9 Horse"
        '
        'Form_Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(850, 708)
        Me.Controls.Add(Me.tabOutput)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(866, 747)
        Me.Name = "Form_Main"
        Me.Text = "Harbour Jim's Racing System"
        CType(Me.RaceCardGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RaceCardGridSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.numFilter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optCardSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.chkPreviousOnly, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMatchLevels, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.chkNoBet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStake, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.txtFind, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabOutput.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.chkBalance8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBalance9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents RaceCardGrid As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents RaceCardGridSource As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents cmdFilter As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UC_RaceCard1 As RaceProfiler.UC_RaceCard
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdClear As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents numFilter As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents cmdAdd As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdDelete As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdUpdate As Infragistics.Win.Misc.UltraButton
    Friend WithEvents optCardSet As Infragistics.Win.UltraWinEditors.UltraOptionSet
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdAnalyse As Infragistics.Win.Misc.UltraButton
    Friend WithEvents tabOutput As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents txtAnalysis As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents numMatchLevels As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdFind As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtFind As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents txtStake As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdBalance As Infragistics.Win.Misc.UltraButton
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents BalanceSheetBrowser As System.Windows.Forms.WebBrowser
    Friend WithEvents chkNoBet As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkPreviousOnly As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cmdAnalyseAll As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdAnalyseLevelMovement As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdAnalyseMovement As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdAnalyseLevels As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdAnalyseForesight As Infragistics.Win.Misc.UltraButton
    Friend WithEvents chkBalance9 As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkBalance8 As Infragistics.Win.UltraWinEditors.UltraCheckEditor

End Class
