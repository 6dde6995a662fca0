<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmPDSmsg
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPDSmsg))
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.lblAnne = New DevExpress.XtraEditors.LabelControl()
        Me.btnExit = New DevExpress.XtraEditors.SimpleButton()
        Me.btnOK = New DevExpress.XtraEditors.SimpleButton()
        Me.btnNims = New DevExpress.XtraEditors.SimpleButton()
        Me.chkAlim = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.chkAlim.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.lblAnne)
        Me.PanelControl1.Controls.Add(Me.btnExit)
        Me.PanelControl1.Controls.Add(Me.btnOK)
        Me.PanelControl1.Controls.Add(Me.btnNims)
        Me.PanelControl1.Controls.Add(Me.chkAlim)
        Me.PanelControl1.Controls.Add(Me.LabelControl3)
        Me.PanelControl1.Controls.Add(Me.LabelControl2)
        Me.PanelControl1.Controls.Add(Me.LabelControl1)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(549, 224)
        Me.PanelControl1.TabIndex = 0
        '
        'lblAnne
        '
        Me.lblAnne.Appearance.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblAnne.Appearance.ForeColor = System.Drawing.Color.Black
        Me.lblAnne.Appearance.Options.UseFont = True
        Me.lblAnne.Appearance.Options.UseForeColor = True
        Me.lblAnne.Location = New System.Drawing.Point(140, 104)
        Me.lblAnne.Name = "lblAnne"
        Me.lblAnne.Size = New System.Drawing.Size(252, 12)
        Me.lblAnne.TabIndex = 103
        Me.lblAnne.Text = "[취소를 누르시면 처방을 할 수 없습니다.]"
        '
        'btnExit
        '
        Me.btnExit.ImageOptions.Image = CType(resources.GetObject("btnExit.ImageOptions.Image"), System.Drawing.Image)
        Me.btnExit.Location = New System.Drawing.Point(268, 164)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(94, 41)
        Me.btnExit.TabIndex = 2
        Me.btnExit.Text = "취소"
        '
        'btnOK
        '
        Me.btnOK.ImageOptions.Image = CType(resources.GetObject("btnOK.ImageOptions.Image"), System.Drawing.Image)
        Me.btnOK.Location = New System.Drawing.Point(168, 164)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(94, 41)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "확인"
        '
        'btnNims
        '
        Me.btnNims.ImageOptions.Image = CType(resources.GetObject("btnNims.ImageOptions.Image"), System.Drawing.Image)
        Me.btnNims.Location = New System.Drawing.Point(168, 129)
        Me.btnNims.Name = "btnNims"
        Me.btnNims.Size = New System.Drawing.Size(194, 29)
        Me.btnNims.TabIndex = 3
        Me.btnNims.Text = "Nims 홈페이지 연결"
        '
        'chkAlim
        '
        Me.chkAlim.EditValue = True
        Me.chkAlim.Location = New System.Drawing.Point(8, 73)
        Me.chkAlim.Name = "chkAlim"
        Me.chkAlim.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.chkAlim.Properties.Appearance.ForeColor = System.Drawing.SystemColors.Highlight
        Me.chkAlim.Properties.Appearance.Options.UseFont = True
        Me.chkAlim.Properties.Appearance.Options.UseForeColor = True
        Me.chkAlim.Properties.Caption = "조회대상 환자 본인에게 마약류 처방(투약) 정보 열람요청 사실을 사전에 알렸습니다."
        Me.chkAlim.Size = New System.Drawing.Size(525, 20)
        Me.chkAlim.TabIndex = 4
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelControl3.Appearance.ForeColor = System.Drawing.Color.Firebrick
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Appearance.Options.UseForeColor = True
        Me.LabelControl3.Location = New System.Drawing.Point(123, 49)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(268, 12)
        Me.LabelControl3.TabIndex = 102
        Me.LabelControl3.Text = "마약류 처방(투약)내역을 조회 하시겠습니까?"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(12, 49)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(101, 12)
        Me.LabelControl2.TabIndex = 101
        Me.LabelControl2.Text = "전송해야 합니다."
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(12, 27)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(521, 24)
        Me.LabelControl1.TabIndex = 100
        Me.LabelControl1.Text = "2024년 6월 14일부터 마약류(지정항목) 처방 시 처방(투약)내역을 조회하고, 조회여부를" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'frmPDSmsg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(549, 224)
        Me.Controls.Add(Me.PanelControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPDSmsg"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "마약류 투약내역 조회"
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.chkAlim.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnExit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnNims As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkAlim As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblAnne As DevExpress.XtraEditors.LabelControl
End Class
