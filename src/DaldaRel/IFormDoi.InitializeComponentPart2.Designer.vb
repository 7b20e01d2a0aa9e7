Namespace DaldaRel
Partial Class IFormDoi
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        '
        'RepositoryItemTextEdit_N0
        '
        Me.RepositoryItemTextEdit_N0.Name = "RepositoryItemTextEdit_N0"
        '
        'RepositoryItemTextEdit_P0
        '
        Me.RepositoryItemTextEdit_P0.AutoHeight = False
        Me.RepositoryItemTextEdit_P0.Mask.EditMask = "P0"
        Me.RepositoryItemTextEdit_P0.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.RepositoryItemTextEdit_P0.Mask.UseMaskAsDisplayFormat = True
        Me.RepositoryItemTextEdit_P0.Name = "RepositoryItemTextEdit_P0"
        '
        'IGridViewDsThamChieu5
        '
        Me.IGridViewDsThamChieu5.Appearance.FocusedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewDsThamChieu5.Appearance.FocusedRow.Options.UseBackColor = True
        Me.IGridViewDsThamChieu5.Appearance.OddRow.BackColor = System.Drawing.Color.LightCyan
        Me.IGridViewDsThamChieu5.Appearance.OddRow.Options.UseBackColor = True
        Me.IGridViewDsThamChieu5.Appearance.SelectedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewDsThamChieu5.Appearance.SelectedRow.BackColor2 = System.Drawing.Color.RoyalBlue
        Me.IGridViewDsThamChieu5.Appearance.SelectedRow.Options.UseBackColor = True
        Me.IGridViewDsThamChieu5.GridControl = Me.IGridControlDsTC5
        Me.IGridViewDsThamChieu5.IndicatorWidth = 55
        Me.IGridViewDsThamChieu5.Name = "IGridViewDsThamChieu5"
        Me.IGridViewDsThamChieu5.OptionsBehavior.Editable = False
        Me.IGridViewDsThamChieu5.OptionsFind.AlwaysVisible = True
        Me.IGridViewDsThamChieu5.OptionsFind.FindDelay = 100
        Me.IGridViewDsThamChieu5.OptionsNavigation.AutoFocusNewRow = True
        Me.IGridViewDsThamChieu5.OptionsNavigation.EnterMoveNextColumn = True
        Me.IGridViewDsThamChieu5.OptionsView.ColumnAutoWidth = False
        Me.IGridViewDsThamChieu5.OptionsView.EnableAppearanceOddRow = True
        Me.IGridViewDsThamChieu5.OptionsView.ShowAutoFilterRow = True
        Me.IGridViewDsThamChieu5.OptionsView.ShowDetailButtons = False
        Me.IGridViewDsThamChieu5.OptionsView.ShowFooter = True
        '
        'IGridControlDsTC4
        '
        Me.IGridControlDsTC4.ExternalRepository = Me.PersistentRepository1
        Me.IGridControlDsTC4.Location = New System.Drawing.Point(11, 52)
        Me.IGridControlDsTC4.MainView = Me.IGridViewDsThamChieu4
        Me.IGridControlDsTC4.MenuManager = Me.RibbonControl
        Me.IGridControlDsTC4.Name = "IGridControlDsTC4"
        Me.IGridControlDsTC4.ShowGroupSummaryEditorItem = True
        Me.IGridControlDsTC4.Size = New System.Drawing.Size(338, 495)
        Me.IGridControlDsTC4.TabIndex = 8
        Me.IGridControlDsTC4.TabStop = False
        Me.IGridControlDsTC4.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.IGridViewDsThamChieu4})
        '
        'IGridViewDsThamChieu4
        '
        Me.IGridViewDsThamChieu4.Appearance.FocusedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewDsThamChieu4.Appearance.FocusedRow.Options.UseBackColor = True
        Me.IGridViewDsThamChieu4.Appearance.OddRow.BackColor = System.Drawing.Color.LightCyan
        Me.IGridViewDsThamChieu4.Appearance.OddRow.Options.UseBackColor = True
        Me.IGridViewDsThamChieu4.Appearance.SelectedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewDsThamChieu4.Appearance.SelectedRow.BackColor2 = System.Drawing.Color.RoyalBlue
        Me.IGridViewDsThamChieu4.Appearance.SelectedRow.Options.UseBackColor = True
        Me.IGridViewDsThamChieu4.GridControl = Me.IGridControlDsTC4
        Me.IGridViewDsThamChieu4.IndicatorWidth = 55
        Me.IGridViewDsThamChieu4.Name = "IGridViewDsThamChieu4"
        Me.IGridViewDsThamChieu4.OptionsBehavior.Editable = False
        Me.IGridViewDsThamChieu4.OptionsFind.AlwaysVisible = True
        Me.IGridViewDsThamChieu4.OptionsFind.FindDelay = 100
        Me.IGridViewDsThamChieu4.OptionsNavigation.AutoFocusNewRow = True
        Me.IGridViewDsThamChieu4.OptionsNavigation.EnterMoveNextColumn = True
        Me.IGridViewDsThamChieu4.OptionsView.ColumnAutoWidth = False
        Me.IGridViewDsThamChieu4.OptionsView.EnableAppearanceOddRow = True
        Me.IGridViewDsThamChieu4.OptionsView.ShowAutoFilterRow = True
        Me.IGridViewDsThamChieu4.OptionsView.ShowDetailButtons = False
        Me.IGridViewDsThamChieu4.OptionsView.ShowFooter = True
        '
        'IGridControlDsTC3
        '
        Me.IGridControlDsTC3.ExternalRepository = Me.PersistentRepository1
        Me.IGridControlDsTC3.Location = New System.Drawing.Point(11, 52)
        Me.IGridControlDsTC3.MainView = Me.IGridViewDsThamChieu3
        Me.IGridControlDsTC3.MenuManager = Me.RibbonControl
        Me.IGridControlDsTC3.Name = "IGridControlDsTC3"
        Me.IGridControlDsTC3.ShowGroupSummaryEditorItem = True
        Me.IGridControlDsTC3.Size = New System.Drawing.Size(338, 495)
        Me.IGridControlDsTC3.TabIndex = 8
        Me.IGridControlDsTC3.TabStop = False
        Me.IGridControlDsTC3.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.IGridViewDsThamChieu3})
        '
        'IGridViewDsThamChieu3
        '
        Me.IGridViewDsThamChieu3.Appearance.FocusedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewDsThamChieu3.Appearance.FocusedRow.Options.UseBackColor = True
        Me.IGridViewDsThamChieu3.Appearance.OddRow.BackColor = System.Drawing.Color.LightCyan
        Me.IGridViewDsThamChieu3.Appearance.OddRow.Options.UseBackColor = True
        Me.IGridViewDsThamChieu3.Appearance.SelectedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewDsThamChieu3.Appearance.SelectedRow.BackColor2 = System.Drawing.Color.RoyalBlue
        Me.IGridViewDsThamChieu3.Appearance.SelectedRow.Options.UseBackColor = True
        Me.IGridViewDsThamChieu3.GridControl = Me.IGridControlDsTC3
        Me.IGridViewDsThamChieu3.IndicatorWidth = 55
        Me.IGridViewDsThamChieu3.Name = "IGridViewDsThamChieu3"
        Me.IGridViewDsThamChieu3.OptionsBehavior.Editable = False
        Me.IGridViewDsThamChieu3.OptionsFind.AlwaysVisible = True
        Me.IGridViewDsThamChieu3.OptionsFind.FindDelay = 100
        Me.IGridViewDsThamChieu3.OptionsNavigation.AutoFocusNewRow = True
        Me.IGridViewDsThamChieu3.OptionsNavigation.EnterMoveNextColumn = True
        Me.IGridViewDsThamChieu3.OptionsView.ColumnAutoWidth = False
        Me.IGridViewDsThamChieu3.OptionsView.EnableAppearanceOddRow = True
        Me.IGridViewDsThamChieu3.OptionsView.ShowAutoFilterRow = True
        Me.IGridViewDsThamChieu3.OptionsView.ShowDetailButtons = False
        Me.IGridViewDsThamChieu3.OptionsView.ShowFooter = True
        '
        'IGridControlDsThamChieu2
        '
        Me.IGridControlDsThamChieu2.ExternalRepository = Me.PersistentRepository1
        Me.IGridControlDsThamChieu2.Location = New System.Drawing.Point(11, 52)
        Me.IGridControlDsThamChieu2.MainView = Me.IGridViewDsThamChieu2
        Me.IGridControlDsThamChieu2.MenuManager = Me.RibbonControl
        Me.IGridControlDsThamChieu2.Name = "IGridControlDsThamChieu2"
        Me.IGridControlDsThamChieu2.ShowGroupSummaryEditorItem = True
        Me.IGridControlDsThamChieu2.Size = New System.Drawing.Size(338, 495)
        Me.IGridControlDsThamChieu2.TabIndex = 7
        Me.IGridControlDsThamChieu2.TabStop = False
        Me.IGridControlDsThamChieu2.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.IGridViewDsThamChieu2})
        '
        'IGridViewDsThamChieu2
        '
        Me.IGridViewDsThamChieu2.Appearance.FocusedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewDsThamChieu2.Appearance.FocusedRow.Options.UseBackColor = True
        Me.IGridViewDsThamChieu2.Appearance.OddRow.BackColor = System.Drawing.Color.LightCyan
        Me.IGridViewDsThamChieu2.Appearance.OddRow.Options.UseBackColor = True
        Me.IGridViewDsThamChieu2.Appearance.SelectedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewDsThamChieu2.Appearance.SelectedRow.BackColor2 = System.Drawing.Color.RoyalBlue
        Me.IGridViewDsThamChieu2.Appearance.SelectedRow.Options.UseBackColor = True
        Me.IGridViewDsThamChieu2.GridControl = Me.IGridControlDsThamChieu2
        Me.IGridViewDsThamChieu2.IndicatorWidth = 55
        Me.IGridViewDsThamChieu2.Name = "IGridViewDsThamChieu2"
        Me.IGridViewDsThamChieu2.OptionsBehavior.Editable = False
        Me.IGridViewDsThamChieu2.OptionsFind.AlwaysVisible = True
        Me.IGridViewDsThamChieu2.OptionsFind.FindDelay = 100
        Me.IGridViewDsThamChieu2.OptionsNavigation.AutoFocusNewRow = True
        Me.IGridViewDsThamChieu2.OptionsNavigation.EnterMoveNextColumn = True
        Me.IGridViewDsThamChieu2.OptionsView.ColumnAutoWidth = False
        Me.IGridViewDsThamChieu2.OptionsView.EnableAppearanceOddRow = True
        Me.IGridViewDsThamChieu2.OptionsView.ShowAutoFilterRow = True
        Me.IGridViewDsThamChieu2.OptionsView.ShowDetailButtons = False
        Me.IGridViewDsThamChieu2.OptionsView.ShowFooter = True
        '
        'IGridControlDsThamChieu1
        '
        Me.IGridControlDsThamChieu1.ExternalRepository = Me.PersistentRepository1
        Me.IGridControlDsThamChieu1.Location = New System.Drawing.Point(11, 52)
        Me.IGridControlDsThamChieu1.MainView = Me.IGridViewDsThamChieu1
        Me.IGridControlDsThamChieu1.MenuManager = Me.RibbonControl
        Me.IGridControlDsThamChieu1.Name = "IGridControlDsThamChieu1"
        Me.IGridControlDsThamChieu1.ShowGroupSummaryEditorItem = True
        Me.IGridControlDsThamChieu1.Size = New System.Drawing.Size(338, 495)
        Me.IGridControlDsThamChieu1.TabIndex = 7
        Me.IGridControlDsThamChieu1.TabStop = False
        Me.IGridControlDsThamChieu1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.IGridViewDsThamChieu1})
        '
        'IGridViewDsThamChieu1
        '
        Me.IGridViewDsThamChieu1.Appearance.FocusedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewDsThamChieu1.Appearance.FocusedRow.Options.UseBackColor = True
        Me.IGridViewDsThamChieu1.Appearance.OddRow.BackColor = System.Drawing.Color.LightCyan
        Me.IGridViewDsThamChieu1.Appearance.OddRow.Options.UseBackColor = True
        Me.IGridViewDsThamChieu1.Appearance.SelectedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewDsThamChieu1.Appearance.SelectedRow.BackColor2 = System.Drawing.Color.RoyalBlue
        Me.IGridViewDsThamChieu1.Appearance.SelectedRow.Options.UseBackColor = True
        Me.IGridViewDsThamChieu1.GridControl = Me.IGridControlDsThamChieu1
        Me.IGridViewDsThamChieu1.IndicatorWidth = 55
        Me.IGridViewDsThamChieu1.Name = "IGridViewDsThamChieu1"
        Me.IGridViewDsThamChieu1.OptionsBehavior.Editable = False
        Me.IGridViewDsThamChieu1.OptionsFind.AlwaysVisible = True
        Me.IGridViewDsThamChieu1.OptionsFind.FindDelay = 100
        Me.IGridViewDsThamChieu1.OptionsNavigation.AutoFocusNewRow = True
        Me.IGridViewDsThamChieu1.OptionsNavigation.EnterMoveNextColumn = True
        Me.IGridViewDsThamChieu1.OptionsView.ColumnAutoWidth = False
        Me.IGridViewDsThamChieu1.OptionsView.EnableAppearanceOddRow = True
        Me.IGridViewDsThamChieu1.OptionsView.ShowAutoFilterRow = True
        Me.IGridViewDsThamChieu1.OptionsView.ShowDetailButtons = False
        Me.IGridViewDsThamChieu1.OptionsView.ShowFooter = True
        '
        'IGridControlDs07
        '
        Me.IGridControlDs07.ExternalRepository = Me.PersistentRepository1
        Me.IGridControlDs07.Location = New System.Drawing.Point(11, 52)
        Me.IGridControlDs07.MainView = Me.IGridViewDs07
        Me.IGridControlDs07.MenuManager = Me.RibbonControl
        Me.IGridControlDs07.Name = "IGridControlDs07"
        Me.IGridControlDs07.ShowGroupSummaryEditorItem = True
        Me.IGridControlDs07.Size = New System.Drawing.Size(338, 495)
        Me.IGridControlDs07.TabIndex = 10
        Me.IGridControlDs07.TabStop = False
        Me.IGridControlDs07.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.IGridViewDs07})
        '
        'IGridViewDs07
        '
        Me.IGridViewDs07.Appearance.FocusedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewDs07.Appearance.FocusedRow.Options.UseBackColor = True
        Me.IGridViewDs07.Appearance.OddRow.BackColor = System.Drawing.Color.LightCyan
        Me.IGridViewDs07.Appearance.OddRow.Options.UseBackColor = True
        Me.IGridViewDs07.Appearance.SelectedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewDs07.Appearance.SelectedRow.BackColor2 = System.Drawing.Color.RoyalBlue
        Me.IGridViewDs07.Appearance.SelectedRow.Options.UseBackColor = True
        Me.IGridViewDs07.GridControl = Me.IGridControlDs07
        Me.IGridViewDs07.IndicatorWidth = 55
        Me.IGridViewDs07.Name = "IGridViewDs07"
        Me.IGridViewDs07.OptionsBehavior.Editable = False
        Me.IGridViewDs07.OptionsFind.AlwaysVisible = True
        Me.IGridViewDs07.OptionsFind.FindDelay = 100
        Me.IGridViewDs07.OptionsNavigation.AutoFocusNewRow = True
        Me.IGridViewDs07.OptionsNavigation.EnterMoveNextColumn = True
        Me.IGridViewDs07.OptionsView.ColumnAutoWidth = False
        Me.IGridViewDs07.OptionsView.EnableAppearanceOddRow = True
        Me.IGridViewDs07.OptionsView.ShowAutoFilterRow = True
        Me.IGridViewDs07.OptionsView.ShowDetailButtons = False
        Me.IGridViewDs07.OptionsView.ShowFooter = True
        '
        'IGridControlDs06
        '
        Me.IGridControlDs06.ExternalRepository = Me.PersistentRepository1
        Me.IGridControlDs06.Location = New System.Drawing.Point(11, 52)
        Me.IGridControlDs06.MainView = Me.IGridViewDs06
        Me.IGridControlDs06.MenuManager = Me.RibbonControl
        Me.IGridControlDs06.Name = "IGridControlDs06"
        Me.IGridControlDs06.ShowGroupSummaryEditorItem = True
        Me.IGridControlDs06.Size = New System.Drawing.Size(338, 495)
        Me.IGridControlDs06.TabIndex = 9
        Me.IGridControlDs06.TabStop = False
        Me.IGridControlDs06.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.IGridViewDs06})
        '
        'IGridViewDs06
        '
        Me.IGridViewDs06.Appearance.FocusedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewDs06.Appearance.FocusedRow.Options.UseBackColor = True
        Me.IGridViewDs06.Appearance.OddRow.BackColor = System.Drawing.Color.LightCyan
        Me.IGridViewDs06.Appearance.OddRow.Options.UseBackColor = True
        Me.IGridViewDs06.Appearance.SelectedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewDs06.Appearance.SelectedRow.BackColor2 = System.Drawing.Color.RoyalBlue
        Me.IGridViewDs06.Appearance.SelectedRow.Options.UseBackColor = True
        Me.IGridViewDs06.GridControl = Me.IGridControlDs06
        Me.IGridViewDs06.IndicatorWidth = 55
        Me.IGridViewDs06.Name = "IGridViewDs06"
        Me.IGridViewDs06.OptionsBehavior.Editable = False
        Me.IGridViewDs06.OptionsFind.AlwaysVisible = True
        Me.IGridViewDs06.OptionsFind.FindDelay = 100
        Me.IGridViewDs06.OptionsNavigation.AutoFocusNewRow = True
        Me.IGridViewDs06.OptionsNavigation.EnterMoveNextColumn = True
        Me.IGridViewDs06.OptionsView.ColumnAutoWidth = False
        Me.IGridViewDs06.OptionsView.EnableAppearanceOddRow = True
        Me.IGridViewDs06.OptionsView.ShowAutoFilterRow = True
        Me.IGridViewDs06.OptionsView.ShowDetailButtons = False
        Me.IGridViewDs06.OptionsView.ShowFooter = True
        '
        'IGridControlDs05
        '
        Me.IGridControlDs05.ExternalRepository = Me.PersistentRepository1
        Me.IGridControlDs05.Location = New System.Drawing.Point(11, 52)
        Me.IGridControlDs05.MainView = Me.IGridViewDs05
        Me.IGridControlDs05.MenuManager = Me.RibbonControl
        Me.IGridControlDs05.Name = "IGridControlDs05"
        Me.IGridControlDs05.ShowGroupSummaryEditorItem = True
        Me.IGridControlDs05.Size = New System.Drawing.Size(338, 495)
        Me.IGridControlDs05.TabIndex = 8
        Me.IGridControlDs05.TabStop = False
        Me.IGridControlDs05.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.IGridViewDs05})
        '
        'IGridViewDs05
        '
        Me.IGridViewDs05.Appearance.FocusedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewDs05.Appearance.FocusedRow.Options.UseBackColor = True
        Me.IGridViewDs05.Appearance.OddRow.BackColor = System.Drawing.Color.LightCyan
        Me.IGridViewDs05.Appearance.OddRow.Options.UseBackColor = True
        Me.IGridViewDs05.Appearance.SelectedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewDs05.Appearance.SelectedRow.BackColor2 = System.Drawing.Color.RoyalBlue
        Me.IGridViewDs05.Appearance.SelectedRow.Options.UseBackColor = True
        Me.IGridViewDs05.GridControl = Me.IGridControlDs05
        Me.IGridViewDs05.IndicatorWidth = 55
        Me.IGridViewDs05.Name = "IGridViewDs05"
        Me.IGridViewDs05.OptionsBehavior.Editable = False
        Me.IGridViewDs05.OptionsFind.AlwaysVisible = True
        Me.IGridViewDs05.OptionsFind.FindDelay = 100
        Me.IGridViewDs05.OptionsNavigation.AutoFocusNewRow = True
        Me.IGridViewDs05.OptionsNavigation.EnterMoveNextColumn = True
        Me.IGridViewDs05.OptionsView.ColumnAutoWidth = False
        Me.IGridViewDs05.OptionsView.EnableAppearanceOddRow = True
        Me.IGridViewDs05.OptionsView.ShowAutoFilterRow = True
        Me.IGridViewDs05.OptionsView.ShowDetailButtons = False
        Me.IGridViewDs05.OptionsView.ShowFooter = True
        '
        'IGridControlDs04
        '
        Me.IGridControlDs04.ExternalRepository = Me.PersistentRepository1
        Me.IGridControlDs04.Location = New System.Drawing.Point(11, 52)
        Me.IGridControlDs04.MainView = Me.IGridViewDs04
        Me.IGridControlDs04.MenuManager = Me.RibbonControl
        Me.IGridControlDs04.Name = "IGridControlDs04"
        Me.IGridControlDs04.ShowGroupSummaryEditorItem = True
        Me.IGridControlDs04.Size = New System.Drawing.Size(338, 495)
        Me.IGridControlDs04.TabIndex = 7
        Me.IGridControlDs04.TabStop = False
        Me.IGridControlDs04.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.IGridViewDs04})
        '
        'IGridViewDs04
        '
        Me.IGridViewDs04.Appearance.FocusedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewDs04.Appearance.FocusedRow.Options.UseBackColor = True
        Me.IGridViewDs04.Appearance.OddRow.BackColor = System.Drawing.Color.LightCyan
        Me.IGridViewDs04.Appearance.OddRow.Options.UseBackColor = True
        Me.IGridViewDs04.Appearance.SelectedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewDs04.Appearance.SelectedRow.BackColor2 = System.Drawing.Color.RoyalBlue
        Me.IGridViewDs04.Appearance.SelectedRow.Options.UseBackColor = True
        Me.IGridViewDs04.GridControl = Me.IGridControlDs04
        Me.IGridViewDs04.IndicatorWidth = 55
        Me.IGridViewDs04.Name = "IGridViewDs04"
        Me.IGridViewDs04.OptionsFind.AlwaysVisible = True
        Me.IGridViewDs04.OptionsFind.FindDelay = 100
        Me.IGridViewDs04.OptionsNavigation.AutoFocusNewRow = True
        Me.IGridViewDs04.OptionsNavigation.EnterMoveNextColumn = True
        Me.IGridViewDs04.OptionsView.ColumnAutoWidth = False
        Me.IGridViewDs04.OptionsView.EnableAppearanceOddRow = True
        Me.IGridViewDs04.OptionsView.ShowAutoFilterRow = True
        Me.IGridViewDs04.OptionsView.ShowDetailButtons = False
        Me.IGridViewDs04.OptionsView.ShowFooter = True
        '
        'IGridControlDs03
        '
        Me.IGridControlDs03.ExternalRepository = Me.PersistentRepository1
        Me.IGridControlDs03.Location = New System.Drawing.Point(11, 52)
        Me.IGridControlDs03.MainView = Me.IGridViewDs03
        Me.IGridControlDs03.MenuManager = Me.RibbonControl
        Me.IGridControlDs03.Name = "IGridControlDs03"
        Me.IGridControlDs03.ShowGroupSummaryEditorItem = True
        Me.IGridControlDs03.Size = New System.Drawing.Size(338, 495)
        Me.IGridControlDs03.TabIndex = 6
        Me.IGridControlDs03.TabStop = False
        Me.IGridControlDs03.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.IGridViewDs03})
        '
        'IGridViewDs03
        '
        Me.IGridViewDs03.Appearance.FocusedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewDs03.Appearance.FocusedRow.Options.UseBackColor = True
        Me.IGridViewDs03.Appearance.OddRow.BackColor = System.Drawing.Color.LightCyan
        Me.IGridViewDs03.Appearance.OddRow.Options.UseBackColor = True
        Me.IGridViewDs03.Appearance.SelectedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewDs03.Appearance.SelectedRow.BackColor2 = System.Drawing.Color.RoyalBlue
        Me.IGridViewDs03.Appearance.SelectedRow.Options.UseBackColor = True
        Me.IGridViewDs03.GridControl = Me.IGridControlDs03
        Me.IGridViewDs03.IndicatorWidth = 55
        Me.IGridViewDs03.Name = "IGridViewDs03"
        Me.IGridViewDs03.OptionsBehavior.Editable = False
        Me.IGridViewDs03.OptionsFind.AlwaysVisible = True
        Me.IGridViewDs03.OptionsFind.FindDelay = 100
        Me.IGridViewDs03.OptionsNavigation.AutoFocusNewRow = True
        Me.IGridViewDs03.OptionsNavigation.EnterMoveNextColumn = True
        Me.IGridViewDs03.OptionsView.ColumnAutoWidth = False
        Me.IGridViewDs03.OptionsView.EnableAppearanceOddRow = True
        Me.IGridViewDs03.OptionsView.ShowAutoFilterRow = True
        Me.IGridViewDs03.OptionsView.ShowDetailButtons = False
        Me.IGridViewDs03.OptionsView.ShowFooter = True
        '
        'IGridControlDs02
        '
        Me.IGridControlDs02.ExternalRepository = Me.PersistentRepository1
        Me.IGridControlDs02.Location = New System.Drawing.Point(11, 52)
        Me.IGridControlDs02.MainView = Me.IGridViewDs02
        Me.IGridControlDs02.MenuManager = Me.RibbonControl
        Me.IGridControlDs02.Name = "IGridControlDs02"
        Me.IGridControlDs02.ShowGroupSummaryEditorItem = True
        Me.IGridControlDs02.Size = New System.Drawing.Size(338, 495)
        Me.IGridControlDs02.TabIndex = 5
        Me.IGridControlDs02.TabStop = False
        Me.IGridControlDs02.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.IGridViewDs02})
        '
        'IGridViewDs02
        '
        Me.IGridViewDs02.Appearance.FocusedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewDs02.Appearance.FocusedRow.Options.UseBackColor = True
        Me.IGridViewDs02.Appearance.OddRow.BackColor = System.Drawing.Color.LightCyan
        Me.IGridViewDs02.Appearance.OddRow.Options.UseBackColor = True
        Me.IGridViewDs02.Appearance.SelectedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewDs02.Appearance.SelectedRow.BackColor2 = System.Drawing.Color.RoyalBlue
        Me.IGridViewDs02.Appearance.SelectedRow.Options.UseBackColor = True
        Me.IGridViewDs02.GridControl = Me.IGridControlDs02
        Me.IGridViewDs02.IndicatorWidth = 55
        Me.IGridViewDs02.Name = "IGridViewDs02"
        Me.IGridViewDs02.OptionsBehavior.Editable = False
        Me.IGridViewDs02.OptionsFind.AlwaysVisible = True
        Me.IGridViewDs02.OptionsFind.FindDelay = 100
        Me.IGridViewDs02.OptionsNavigation.AutoFocusNewRow = True
        Me.IGridViewDs02.OptionsNavigation.EnterMoveNextColumn = True
        Me.IGridViewDs02.OptionsView.ColumnAutoWidth = False
        Me.IGridViewDs02.OptionsView.EnableAppearanceOddRow = True
        Me.IGridViewDs02.OptionsView.ShowAutoFilterRow = True
        Me.IGridViewDs02.OptionsView.ShowDetailButtons = False
        Me.IGridViewDs02.OptionsView.ShowFooter = True
        '
        'IGridControlDs01
        '
        Me.IGridControlDs01.ExternalRepository = Me.PersistentRepository1
        Me.IGridControlDs01.Location = New System.Drawing.Point(11, 52)
        Me.IGridControlDs01.MainView = Me.IGridViewDs01
        Me.IGridControlDs01.MenuManager = Me.RibbonControl
        Me.IGridControlDs01.Name = "IGridControlDs01"
        Me.IGridControlDs01.ShowGroupSummaryEditorItem = True
        Me.IGridControlDs01.Size = New System.Drawing.Size(338, 495)
        Me.IGridControlDs01.TabIndex = 4
        Me.IGridControlDs01.TabStop = False
        Me.IGridControlDs01.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.IGridViewDs01})
        '
        'IGridViewDs01
        '
        Me.IGridViewDs01.Appearance.FocusedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewDs01.Appearance.FocusedRow.Options.UseBackColor = True
        Me.IGridViewDs01.Appearance.OddRow.BackColor = System.Drawing.Color.LightCyan
        Me.IGridViewDs01.Appearance.OddRow.Options.UseBackColor = True
        Me.IGridViewDs01.Appearance.SelectedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewDs01.Appearance.SelectedRow.BackColor2 = System.Drawing.Color.RoyalBlue
        Me.IGridViewDs01.Appearance.SelectedRow.Options.UseBackColor = True
        Me.IGridViewDs01.GridControl = Me.IGridControlDs01
        Me.IGridViewDs01.IndicatorWidth = 55
        Me.IGridViewDs01.Name = "IGridViewDs01"
        Me.IGridViewDs01.OptionsBehavior.Editable = False
        Me.IGridViewDs01.OptionsFind.AlwaysVisible = True
        Me.IGridViewDs01.OptionsFind.FindDelay = 100
        Me.IGridViewDs01.OptionsNavigation.AutoFocusNewRow = True
        Me.IGridViewDs01.OptionsNavigation.EnterMoveNextColumn = True
        Me.IGridViewDs01.OptionsView.ColumnAutoWidth = False
        Me.IGridViewDs01.OptionsView.EnableAppearanceOddRow = True
        Me.IGridViewDs01.OptionsView.ShowAutoFilterRow = True
        Me.IGridViewDs01.OptionsView.ShowDetailButtons = False
        Me.IGridViewDs01.OptionsView.ShowFooter = True
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.CustomizationFormText = "LayoutControlGroup2"
        Me.LayoutControlGroup2.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup2.GroupBordersVisible = False
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroupDanhSach})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Padding = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(360, 558)
        Me.LayoutControlGroup2.Text = "LayoutControlGroup2"
        Me.LayoutControlGroup2.TextVisible = False
        '
        'LayoutControlGroupDanhSach
        '
        Me.LayoutControlGroupDanhSach.CustomizationFormText = "Danh sách"
        Me.LayoutControlGroupDanhSach.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.TabbedControlGroupDanhSach})
        Me.LayoutControlGroupDanhSach.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroupDanhSach.Name = "LayoutControlGroupDanhSach"
        Me.LayoutControlGroupDanhSach.Padding = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.LayoutControlGroupDanhSach.Size = New System.Drawing.Size(358, 556)
        Me.LayoutControlGroupDanhSach.Text = "Danh sách"
        '
        'TabbedControlGroupDanhSach
        '
        Me.TabbedControlGroupDanhSach.CustomizationFormText = "TabbedControlGroup2"
        Me.TabbedControlGroupDanhSach.Location = New System.Drawing.Point(0, 0)
        Me.TabbedControlGroupDanhSach.Name = "TabbedControlGroupDanhSach"
        Me.TabbedControlGroupDanhSach.Padding = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.TabbedControlGroupDanhSach.SelectedTabPage = Me.LayoutControlGroupDs1
        Me.TabbedControlGroupDanhSach.SelectedTabPageIndex = 5
        Me.TabbedControlGroupDanhSach.Size = New System.Drawing.Size(350, 529)
        Me.TabbedControlGroupDanhSach.TabPages.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroupDsThamChieu1, Me.LayoutControlGroupDsThamChieu2, Me.LayoutControlGroupDsThamChieu3, Me.LayoutControlGroupDsThamChieu4, Me.LayoutControlGroupDsThamChieu5, Me.LayoutControlGroupDs1, Me.LayoutControlGroupDs2, Me.LayoutControlGroupDs3, Me.LayoutControlGroupDs4, Me.LayoutControlGroupDs5, Me.LayoutControlGroupDs6, Me.LayoutControlGroupDs7})
        Me.TabbedControlGroupDanhSach.Text = "TabbedControlGroupDanhSach"
        '
        'LayoutControlGroupDs1
        '
        Me.LayoutControlGroupDs1.CustomizationFormText = "LayoutControlGroup10"
        Me.LayoutControlGroupDs1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem15})
        Me.LayoutControlGroupDs1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroupDs1.Name = "LayoutControlGroupDs1"
        Me.LayoutControlGroupDs1.Size = New System.Drawing.Size(342, 499)
        Me.LayoutControlGroupDs1.Text = "Ds1"
        '
        'LayoutControlItem15
        '
        Me.LayoutControlItem15.Control = Me.IGridControlDs01
        Me.LayoutControlItem15.CustomizationFormText = "LayoutControlItem15"
        Me.LayoutControlItem15.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem15.Name = "LayoutControlItem15"
        Me.LayoutControlItem15.Size = New System.Drawing.Size(342, 499)
        Me.LayoutControlItem15.Text = "LayoutControlItem15"
        Me.LayoutControlItem15.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem15.TextToControlDistance = 0
        Me.LayoutControlItem15.TextVisible = False
        '
        'LayoutControlGroupDsThamChieu1
        '
        Me.LayoutControlGroupDsThamChieu1.CustomizationFormText = "DsThamChieu1"
        Me.LayoutControlGroupDsThamChieu1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1})
        Me.LayoutControlGroupDsThamChieu1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroupDsThamChieu1.Name = "LayoutControlGroupDsThamChieu1"
        Me.LayoutControlGroupDsThamChieu1.Size = New System.Drawing.Size(342, 499)
        Me.LayoutControlGroupDsThamChieu1.Text = "DsTC1"
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.IGridControlDsThamChieu1
        Me.LayoutControlItem1.CustomizationFormText = "LayoutControlItem1"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(342, 499)
        Me.LayoutControlItem1.Text = "LayoutControlItem1"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextToControlDistance = 0
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlGroupDsThamChieu2
        '
        Me.LayoutControlGroupDsThamChieu2.CustomizationFormText = "DsThamChieu2"
        Me.LayoutControlGroupDsThamChieu2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem3})
        Me.LayoutControlGroupDsThamChieu2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroupDsThamChieu2.Name = "LayoutControlGroupDsThamChieu2"
        Me.LayoutControlGroupDsThamChieu2.Size = New System.Drawing.Size(342, 499)
        Me.LayoutControlGroupDsThamChieu2.Text = "DsTC2"
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.IGridControlDsThamChieu2
        Me.LayoutControlItem3.CustomizationFormText = "LayoutControlItem3"
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(342, 499)
        Me.LayoutControlItem3.Text = "LayoutControlItem3"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextToControlDistance = 0
        Me.LayoutControlItem3.TextVisible = False
        '
        'LayoutControlGroupDsThamChieu3
        '
        Me.LayoutControlGroupDsThamChieu3.CustomizationFormText = "DsTC3"
        Me.LayoutControlGroupDsThamChieu3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem4})
        Me.LayoutControlGroupDsThamChieu3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroupDsThamChieu3.Name = "LayoutControlGroupDsThamChieu3"
        Me.LayoutControlGroupDsThamChieu3.Size = New System.Drawing.Size(342, 499)
        Me.LayoutControlGroupDsThamChieu3.Text = "DsTC3"
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.IGridControlDsTC3
        Me.LayoutControlItem4.CustomizationFormText = "LayoutControlItem4"
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(342, 499)
        Me.LayoutControlItem4.Text = "LayoutControlItem4"
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextToControlDistance = 0
        Me.LayoutControlItem4.TextVisible = False
        '
        'LayoutControlGroupDsThamChieu4
        '
        Me.LayoutControlGroupDsThamChieu4.CustomizationFormText = "LayoutControlGroup5"
        Me.LayoutControlGroupDsThamChieu4.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem5})
        Me.LayoutControlGroupDsThamChieu4.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroupDsThamChieu4.Name = "LayoutControlGroupDsThamChieu4"
        Me.LayoutControlGroupDsThamChieu4.Size = New System.Drawing.Size(342, 499)
        Me.LayoutControlGroupDsThamChieu4.Text = "DsTC4"
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.IGridControlDsTC4
        Me.LayoutControlItem5.CustomizationFormText = "LayoutControlItem5"
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(342, 499)
        Me.LayoutControlItem5.Text = "LayoutControlItem5"
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextToControlDistance = 0
        Me.LayoutControlItem5.TextVisible = False
        '
        'LayoutControlGroupDsThamChieu5
        '
        Me.LayoutControlGroupDsThamChieu5.CustomizationFormText = "DsTC5"
        Me.LayoutControlGroupDsThamChieu5.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem6})
        Me.LayoutControlGroupDsThamChieu5.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroupDsThamChieu5.Name = "LayoutControlGroupDsThamChieu5"
        Me.LayoutControlGroupDsThamChieu5.Size = New System.Drawing.Size(342, 499)
        Me.LayoutControlGroupDsThamChieu5.Text = "DsTC5"
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.IGridControlDsTC5
        Me.LayoutControlItem6.CustomizationFormText = "LayoutControlItem6"
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(342, 499)
        Me.LayoutControlItem6.Text = "LayoutControlItem6"
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem6.TextToControlDistance = 0
        Me.LayoutControlItem6.TextVisible = False
        '
        'LayoutControlGroupDs2
        '
        Me.LayoutControlGroupDs2.CustomizationFormText = "Ds2"
        Me.LayoutControlGroupDs2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem16})
        Me.LayoutControlGroupDs2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroupDs2.Name = "LayoutControlGroupDs2"
        Me.LayoutControlGroupDs2.Size = New System.Drawing.Size(342, 499)
        Me.LayoutControlGroupDs2.Text = "Ds2"
        '
        'LayoutControlItem16
        '
        Me.LayoutControlItem16.Control = Me.IGridControlDs02
        Me.LayoutControlItem16.CustomizationFormText = "LayoutControlItem16"
        Me.LayoutControlItem16.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem16.Name = "LayoutControlItem16"
        Me.LayoutControlItem16.Size = New System.Drawing.Size(342, 499)
        Me.LayoutControlItem16.Text = "LayoutControlItem16"
        Me.LayoutControlItem16.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem16.TextToControlDistance = 0
        Me.LayoutControlItem16.TextVisible = False
        '
        'LayoutControlGroupDs3
        '
        Me.LayoutControlGroupDs3.CustomizationFormText = "Ds3"
        Me.LayoutControlGroupDs3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem17})
        Me.LayoutControlGroupDs3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroupDs3.Name = "LayoutControlGroupDs3"
        Me.LayoutControlGroupDs3.Size = New System.Drawing.Size(342, 499)
        Me.LayoutControlGroupDs3.Text = "Ds3"
        '
        'LayoutControlItem17
        '
        Me.LayoutControlItem17.Control = Me.IGridControlDs03
        Me.LayoutControlItem17.CustomizationFormText = "LayoutControlItem17"
        Me.LayoutControlItem17.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem17.Name = "LayoutControlItem17"
        Me.LayoutControlItem17.Size = New System.Drawing.Size(342, 499)
    End Sub
End Class
End Namespace
