<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPDSToyakHistory
    Inherits System.Windows.Forms.Form

    'Form는 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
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

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPDSToyakHistory))
        Dim FlatScrollBarRenderer8 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer9 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Me.pnlTop = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.btnConf = New DevExpress.XtraEditors.SimpleButton()
        Me.btnBrowserOpen = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.lblBirth = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.lblEde = New DevExpress.XtraEditors.LabelControl()
        Me.lblSde = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.pnlSpr = New DevExpress.XtraEditors.PanelControl()
        Me.sprList = New FarPoint.Win.Spread.FpSpread()
        Me.sprList_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.lblGunsu = New DevExpress.XtraEditors.LabelControl()
        Me.lblGunsuTitle = New DevExpress.XtraEditors.LabelControl()
        CType(Me.pnlTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTop.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.pnlSpr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSpr.SuspendLayout()
        CType(Me.sprList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprList_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlTop
        '
        Me.pnlTop.Appearance.BackColor = System.Drawing.Color.White
        Me.pnlTop.Appearance.Options.UseBackColor = True
        Me.pnlTop.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlTop.Controls.Add(Me.LabelControl7)
        Me.pnlTop.Controls.Add(Me.LabelControl9)
        Me.pnlTop.Controls.Add(Me.PanelControl2)
        Me.pnlTop.Controls.Add(Me.btnBrowserOpen)
        Me.pnlTop.Controls.Add(Me.LabelControl8)
        Me.pnlTop.Controls.Add(Me.LabelControl6)
        Me.pnlTop.Controls.Add(Me.LabelControl5)
        Me.pnlTop.Controls.Add(Me.LabelControl3)
        Me.pnlTop.Controls.Add(Me.lblBirth)
        Me.pnlTop.Controls.Add(Me.LabelControl2)
        Me.pnlTop.Controls.Add(Me.LabelControl4)
        Me.pnlTop.Controls.Add(Me.lblEde)
        Me.pnlTop.Controls.Add(Me.lblSde)
        Me.pnlTop.Controls.Add(Me.LabelControl1)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(1125, 66)
        Me.pnlTop.TabIndex = 0
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LabelControl7.Appearance.Options.UseBackColor = True
        Me.LabelControl7.Location = New System.Drawing.Point(581, 41)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(16, 14)
        Me.LabelControl7.TabIndex = 15
        Me.LabelControl7.Text = "    "
        Me.LabelControl7.Visible = False
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl9.Appearance.Options.UseFont = True
        Me.LabelControl9.Appearance.Options.UseTextOptions = True
        Me.LabelControl9.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LabelControl9.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.LabelControl9.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl9.Location = New System.Drawing.Point(603, 36)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(259, 24)
        Me.LabelControl9.TabIndex = 14
        Me.LabelControl9.Text = "동일 주차 동일 효능군 처방 건"
        Me.LabelControl9.Visible = False
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.btnConf)
        Me.PanelControl2.Location = New System.Drawing.Point(1018, 12)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(80, 42)
        Me.PanelControl2.TabIndex = 13
        '
        'btnConf
        '
        Me.btnConf.Appearance.BackColor = System.Drawing.Color.Yellow
        Me.btnConf.Appearance.BorderColor = System.Drawing.Color.Silver
        Me.btnConf.Appearance.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnConf.Appearance.Options.UseBackColor = True
        Me.btnConf.Appearance.Options.UseBorderColor = True
        Me.btnConf.Appearance.Options.UseFont = True
        Me.btnConf.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnConf.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnConf.ImageOptions.Image = CType(resources.GetObject("btnConf.ImageOptions.Image"), System.Drawing.Image)
        Me.btnConf.Location = New System.Drawing.Point(2, 2)
        Me.btnConf.Name = "btnConf"
        Me.btnConf.Size = New System.Drawing.Size(76, 38)
        Me.btnConf.TabIndex = 8
        Me.btnConf.Text = "확인"
        '
        'btnBrowserOpen
        '
        Me.btnBrowserOpen.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBrowserOpen.Appearance.Options.UseFont = True
        Me.btnBrowserOpen.ImageOptions.Image = CType(resources.GetObject("btnBrowserOpen.ImageOptions.Image"), System.Drawing.Image)
        Me.btnBrowserOpen.Location = New System.Drawing.Point(907, 12)
        Me.btnBrowserOpen.Name = "btnBrowserOpen"
        Me.btnBrowserOpen.Size = New System.Drawing.Size(105, 42)
        Me.btnBrowserOpen.TabIndex = 12
        Me.btnBrowserOpen.Text = "Nims홈페이지" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "연결"
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelControl8.Appearance.Options.UseBackColor = True
        Me.LabelControl8.Location = New System.Drawing.Point(581, 19)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(16, 14)
        Me.LabelControl8.TabIndex = 11
        Me.LabelControl8.Text = "    "
        Me.LabelControl8.Visible = False
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Appearance.Options.UseTextOptions = True
        Me.LabelControl6.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LabelControl6.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl6.Location = New System.Drawing.Point(603, 14)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(259, 24)
        Me.LabelControl6.TabIndex = 9
        Me.LabelControl6.Text = "동일 주차 동일 성분 처방 건"
        Me.LabelControl6.Visible = False
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.ImageOptions.Image = CType(resources.GetObject("LabelControl5.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl5.Location = New System.Drawing.Point(357, 25)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(16, 16)
        Me.LabelControl5.TabIndex = 7
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.ImageOptions.Image = CType(resources.GetObject("LabelControl3.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl3.Location = New System.Drawing.Point(12, 25)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(16, 16)
        Me.LabelControl3.TabIndex = 6
        '
        'lblBirth
        '
        Me.lblBirth.Appearance.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblBirth.Appearance.Options.UseFont = True
        Me.lblBirth.Location = New System.Drawing.Point(499, 25)
        Me.lblBirth.Name = "lblBirth"
        Me.lblBirth.Size = New System.Drawing.Size(54, 16)
        Me.lblBirth.TabIndex = 5
        Me.lblBirth.Text = "000000"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(379, 25)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(114, 16)
        Me.LabelControl2.TabIndex = 4
        Me.LabelControl2.Text = "환자생년월일 :"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(217, 25)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(13, 16)
        Me.LabelControl4.TabIndex = 3
        Me.LabelControl4.Text = "~"
        '
        'lblEde
        '
        Me.lblEde.Appearance.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblEde.Appearance.Options.UseFont = True
        Me.lblEde.Location = New System.Drawing.Point(236, 25)
        Me.lblEde.Name = "lblEde"
        Me.lblEde.Size = New System.Drawing.Size(90, 16)
        Me.lblEde.TabIndex = 2
        Me.lblEde.Text = "0000-00-00"
        '
        'lblSde
        '
        Me.lblSde.Appearance.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblSde.Appearance.Options.UseFont = True
        Me.lblSde.Location = New System.Drawing.Point(121, 25)
        Me.lblSde.Name = "lblSde"
        Me.lblSde.Size = New System.Drawing.Size(90, 16)
        Me.lblSde.TabIndex = 1
        Me.lblSde.Text = "0000-00-00"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(35, 25)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(80, 16)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "처방일자 :"
        '
        'pnlSpr
        '
        Me.pnlSpr.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlSpr.Controls.Add(Me.sprList)
        Me.pnlSpr.Controls.Add(Me.PanelControl1)
        Me.pnlSpr.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlSpr.Location = New System.Drawing.Point(0, 66)
        Me.pnlSpr.Name = "pnlSpr"
        Me.pnlSpr.Size = New System.Drawing.Size(1125, 352)
        Me.pnlSpr.TabIndex = 1
        '
        'sprList
        '
        Me.sprList.AccessibleDescription = "Book1, Sheet1, Row 0, Column 0"
        Me.sprList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprList.Font = New System.Drawing.Font("맑은 고딕", 11.0!)
        Me.sprList.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprList.HorizontalScrollBar.Name = ""
        FlatScrollBarRenderer8.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer))
        FlatScrollBarRenderer8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FlatScrollBarRenderer8.BorderActiveColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        FlatScrollBarRenderer8.TrackBarBackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.sprList.HorizontalScrollBar.Renderer = FlatScrollBarRenderer8
        Me.sprList.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprList.Location = New System.Drawing.Point(0, 0)
        Me.sprList.Name = "sprList"
        Me.sprList.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprList_Sheet1})
        Me.sprList.Size = New System.Drawing.Size(1125, 327)
        Me.sprList.TabIndex = 0
        Me.sprList.TabStripPolicy = FarPoint.Win.Spread.TabStripPolicy.AsNeeded
        Me.sprList.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprList.VerticalScrollBar.Name = ""
        FlatScrollBarRenderer9.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer))
        FlatScrollBarRenderer9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FlatScrollBarRenderer9.BorderActiveColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        FlatScrollBarRenderer9.TrackBarBackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.sprList.VerticalScrollBar.Renderer = FlatScrollBarRenderer9
        '
        'sprList_Sheet1
        '
        Me.sprList_Sheet1.Reset()
        Me.sprList_Sheet1.SheetName = "Sheet1"
        Me.sprList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprList_Sheet1.ColumnCount = 10
        Me.sprList_Sheet1.RowCount = 1
        Me.sprList_Sheet1.ColumnFooter.Columns.Default.Width = 72.0!
        Me.sprList_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprList_Sheet1.ColumnFooter.Rows.Get(0).Font = New System.Drawing.Font("맑은 고딕", 11.0!)
        Me.sprList_Sheet1.ColumnFooter.Rows.Get(0).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprList_Sheet1.ColumnFooter.Rows.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_Sheet1.ColumnFooter.Rows.Get(0).Locked = False
        Me.sprList_Sheet1.ColumnFooter.Rows.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 0).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 0).Locked = False
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "처방일자"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 1).Locked = False
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "의료기관유형"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 2).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 2).Locked = False
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "조제"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 3).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 3).Locked = False
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "지역"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 4).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 4).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 4).Locked = False
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "제품명"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 5).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 5).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 5).Locked = False
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "효능"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 6).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 6).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 6).Locked = False
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "성분"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 7).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 7).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 7).Locked = False
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "1회 투여량"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 8).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 8).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 8).Locked = False
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "1일 투여횟수"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 9).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 9).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 9).Locked = False
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "총 투여일수"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprList_Sheet1.ColumnHeader.Rows.Get(0).Font = New System.Drawing.Font("맑은 고딕", 11.0!)
        Me.sprList_Sheet1.ColumnHeader.Rows.Get(0).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprList_Sheet1.ColumnHeader.Rows.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_Sheet1.ColumnHeader.Rows.Get(0).Locked = False
        Me.sprList_Sheet1.ColumnHeader.Rows.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Default.Width = 72.0!
        '
        'sprList_Sheet1.Columns.Get
        '
        Me.sprList_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprList_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(0).Label = "처방일자"
        Me.sprList_Sheet1.Columns.Get(0).Tag = "처방일자"
        Me.sprList_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(0).Width = 78.0!
        '
        'sprList_Sheet1.Columns.Get
        '
        Me.sprList_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprList_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(1).Label = "의료기관유형"
        Me.sprList_Sheet1.Columns.Get(1).Tag = "의료기관유형"
        Me.sprList_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(1).Width = 84.0!
        '
        'sprList_Sheet1.Columns.Get
        '
        Me.sprList_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprList_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(2).Label = "조제"
        Me.sprList_Sheet1.Columns.Get(2).Tag = "조제"
        Me.sprList_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(2).Width = 45.0!
        '
        'sprList_Sheet1.Columns.Get
        '
        Me.sprList_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprList_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.Columns.Get(3).Label = "지역"
        Me.sprList_Sheet1.Columns.Get(3).Tag = "지역"
        Me.sprList_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(3).Width = 126.0!
        '
        'sprList_Sheet1.Columns.Get
        '
        Me.sprList_Sheet1.Columns.Get(4).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprList_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.Columns.Get(4).Label = "제품명"
        Me.sprList_Sheet1.Columns.Get(4).Tag = "제품명"
        Me.sprList_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(4).Width = 238.0!
        '
        'sprList_Sheet1.Columns.Get
        '
        Me.sprList_Sheet1.Columns.Get(5).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprList_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.Columns.Get(5).Label = "효능"
        Me.sprList_Sheet1.Columns.Get(5).Tag = "효능"
        Me.sprList_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(5).Width = 82.0!
        '
        'sprList_Sheet1.Columns.Get
        '
        Me.sprList_Sheet1.Columns.Get(6).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprList_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.Columns.Get(6).Label = "성분"
        Me.sprList_Sheet1.Columns.Get(6).Tag = "성분"
        Me.sprList_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(6).Width = 127.0!
        '
        'sprList_Sheet1.Columns.Get
        '
        Me.sprList_Sheet1.Columns.Get(7).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprList_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(7).Label = "1회 투여량"
        Me.sprList_Sheet1.Columns.Get(7).Tag = "1회투여량"
        Me.sprList_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(7).Width = 96.0!
        '
        'sprList_Sheet1.Columns.Get
        '
        Me.sprList_Sheet1.Columns.Get(8).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprList_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(8).Label = "1일 투여횟수"
        Me.sprList_Sheet1.Columns.Get(8).Tag = "1일투여횟수"
        Me.sprList_Sheet1.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(8).Width = 96.0!
        '
        'sprList_Sheet1.Columns.Get
        '
        Me.sprList_Sheet1.Columns.Get(9).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprList_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(9).Label = "총 투여일수"
        Me.sprList_Sheet1.Columns.Get(9).Tag = "총투여일수"
        Me.sprList_Sheet1.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(9).Width = 96.0!
        Me.sprList_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.DefaultStyle.Locked = False
        Me.sprList_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprList_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprList_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.ExtendedSelect
        Me.sprList_Sheet1.Protect = True
        Me.sprList_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprList_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprList_Sheet1.Rows.Default.Height = 26.0!
        '
        'sprList_Sheet1.Rows.Get
        '
        Me.sprList_Sheet1.Rows.Get(0).Font = New System.Drawing.Font("맑은 고딕", 11.0!)
        Me.sprList_Sheet1.Rows.Get(0).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprList_Sheet1.Rows.Get(0).Height = 22.0!
        Me.sprList_Sheet1.Rows.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_Sheet1.Rows.Get(0).Locked = False
        Me.sprList_Sheet1.Rows.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        Me.sprList_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.MultiRange
        Me.sprList_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.sprList_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.SheetCornerStyle.Locked = False
        Me.sprList_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'PanelControl1
        '
        Me.PanelControl1.Appearance.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.PanelControl1.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PanelControl1.Appearance.Options.UseBackColor = True
        Me.PanelControl1.Appearance.Options.UseBorderColor = True
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.lblGunsu)
        Me.PanelControl1.Controls.Add(Me.lblGunsuTitle)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl1.Location = New System.Drawing.Point(0, 327)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(1125, 25)
        Me.PanelControl1.TabIndex = 1
        '
        'lblGunsu
        '
        Me.lblGunsu.Appearance.Font = New System.Drawing.Font("굴림", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblGunsu.Appearance.Options.UseFont = True
        Me.lblGunsu.Location = New System.Drawing.Point(1063, 6)
        Me.lblGunsu.Name = "lblGunsu"
        Me.lblGunsu.Size = New System.Drawing.Size(32, 13)
        Me.lblGunsu.TabIndex = 14
        Me.lblGunsu.Text = "0000"
        '
        'lblGunsuTitle
        '
        Me.lblGunsuTitle.Appearance.Font = New System.Drawing.Font("굴림", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblGunsuTitle.Appearance.Options.UseFont = True
        Me.lblGunsuTitle.Location = New System.Drawing.Point(994, 5)
        Me.lblGunsuTitle.Name = "lblGunsuTitle"
        Me.lblGunsuTitle.Size = New System.Drawing.Size(63, 14)
        Me.lblGunsuTitle.TabIndex = 13
        Me.lblGunsuTitle.Text = "총 건수 :"
        '
        'frmPDSToyakHistory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1125, 418)
        Me.Controls.Add(Me.pnlSpr)
        Me.Controls.Add(Me.pnlTop)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPDSToyakHistory"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "마약류 투약내역조회(의쇼망)"
        CType(Me.pnlTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop.PerformLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.pnlSpr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSpr.ResumeLayout(False)
        CType(Me.sprList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprList_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlTop As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pnlSpr As DevExpress.XtraEditors.PanelControl
    Friend WithEvents sprList As FarPoint.Win.Spread.FpSpread
    Friend WithEvents btnConf As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblBirth As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblEde As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSde As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents sprList_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lblGunsu As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblGunsuTitle As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnBrowserOpen As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
End Class
