<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMenu
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMenu))
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.btnConfig = New System.Windows.Forms.Button()
        Me.btnEnd = New System.Windows.Forms.Button()
        Me.grpMain = New System.Windows.Forms.GroupBox()
        Me.lblMakeDate = New System.Windows.Forms.Label()
        Me.grpSurveyInfo = New System.Windows.Forms.GroupBox()
        Me.lblSubTitle_3_2 = New System.Windows.Forms.Label()
        Me.lblSecederError = New System.Windows.Forms.Label()
        Me.lblSecederComp = New System.Windows.Forms.Label()
        Me.lblSecederPlan = New System.Windows.Forms.Label()
        Me.lblSubscriberError = New System.Windows.Forms.Label()
        Me.lblSubscriberComp = New System.Windows.Forms.Label()
        Me.lblSubscriberPlan = New System.Windows.Forms.Label()
        Me.lblAssuredError = New System.Windows.Forms.Label()
        Me.lblAssuredComp = New System.Windows.Forms.Label()
        Me.lblAssuredPlan = New System.Windows.Forms.Label()
        Me.lblRedRow_4 = New System.Windows.Forms.Label()
        Me.lblRedRow_3 = New System.Windows.Forms.Label()
        Me.lblRedRow_2 = New System.Windows.Forms.Label()
        Me.lblTotalError = New System.Windows.Forms.Label()
        Me.lblRedRow_1 = New System.Windows.Forms.Label()
        Me.lblTotalComp = New System.Windows.Forms.Label()
        Me.lblTotalPlan = New System.Windows.Forms.Label()
        Me.lblSubTitle_3_1 = New System.Windows.Forms.Label()
        Me.lblRow_4 = New System.Windows.Forms.Label()
        Me.lblRow_3 = New System.Windows.Forms.Label()
        Me.lblRow_2 = New System.Windows.Forms.Label()
        Me.lblRow_1 = New System.Windows.Forms.Label()
        Me.lblSubTitle_2 = New System.Windows.Forms.Label()
        Me.lblSubTitle_1 = New System.Windows.Forms.Label()
        Me.btnMakeFile = New System.Windows.Forms.Button()
        Me.lblKihon = New System.Windows.Forms.Label()
        Me.lblYear = New System.Windows.Forms.Label()
        Me.pnlUseDivisionC = New System.Windows.Forms.Panel()
        Me.btnSurvey_C = New System.Windows.Forms.Button()
        Me.btnSurveyList_C = New System.Windows.Forms.Button()
        Me.btnAttach_C = New System.Windows.Forms.Button()
        Me.btnReceptData_C = New System.Windows.Forms.Button()
        Me.pnlUseDivisionB = New System.Windows.Forms.Panel()
        Me.btnSurvey_B = New System.Windows.Forms.Button()
        Me.btnSurveyList_B = New System.Windows.Forms.Button()
        Me.btnReceptData_B = New System.Windows.Forms.Button()
        Me.btnAttach_B = New System.Windows.Forms.Button()
        Me.pnlUseDivisionA = New System.Windows.Forms.Panel()
        Me.btnSurveyList_A = New System.Windows.Forms.Button()
        Me.btnSurvey_A = New System.Windows.Forms.Button()
        Me.btnAttach_A = New System.Windows.Forms.Button()
        Me.lblCol_1 = New System.Windows.Forms.Label()
        Me.lblUseDivision = New System.Windows.Forms.Label()
        Me.totMenu = New System.Windows.Forms.ToolTip(Me.components)
        Me.grpMain.SuspendLayout()
        Me.grpSurveyInfo.SuspendLayout()
        Me.pnlUseDivisionC.SuspendLayout()
        Me.pnlUseDivisionB.SuspendLayout()
        Me.pnlUseDivisionA.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.lblTitle.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(511, 18)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "処理メニュー"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnConfig
        '
        Me.btnConfig.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnConfig.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnConfig.Location = New System.Drawing.Point(0, 335)
        Me.btnConfig.Name = "btnConfig"
        Me.btnConfig.Size = New System.Drawing.Size(140, 27)
        Me.btnConfig.TabIndex = 3
        Me.btnConfig.Text = "基本情報設定"
        Me.totMenu.SetToolTip(Me.btnConfig, "基本情報設定画面を表示します")
        Me.btnConfig.UseVisualStyleBackColor = True
        '
        'btnEnd
        '
        Me.btnEnd.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnEnd.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnEnd.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnEnd.Location = New System.Drawing.Point(371, 335)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(140, 27)
        Me.btnEnd.TabIndex = 4
        Me.btnEnd.Text = "終　了"
        Me.totMenu.SetToolTip(Me.btnEnd, "システムを終了します")
        Me.btnEnd.UseVisualStyleBackColor = True
        '
        'grpMain
        '
        Me.grpMain.Controls.Add(Me.lblMakeDate)
        Me.grpMain.Controls.Add(Me.grpSurveyInfo)
        Me.grpMain.Controls.Add(Me.btnMakeFile)
        Me.grpMain.Controls.Add(Me.lblKihon)
        Me.grpMain.Controls.Add(Me.lblYear)
        Me.grpMain.Controls.Add(Me.pnlUseDivisionC)
        Me.grpMain.Controls.Add(Me.pnlUseDivisionB)
        Me.grpMain.Controls.Add(Me.pnlUseDivisionA)
        Me.grpMain.Controls.Add(Me.lblCol_1)
        Me.grpMain.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grpMain.Location = New System.Drawing.Point(3, 21)
        Me.grpMain.Name = "grpMain"
        Me.grpMain.Size = New System.Drawing.Size(505, 310)
        Me.grpMain.TabIndex = 2
        Me.grpMain.TabStop = False
        '
        'lblMakeDate
        '
        Me.lblMakeDate.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMakeDate.Location = New System.Drawing.Point(245, 280)
        Me.lblMakeDate.Name = "lblMakeDate"
        Me.lblMakeDate.Size = New System.Drawing.Size(66, 12)
        Me.lblMakeDate.TabIndex = 8
        Me.lblMakeDate.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'grpSurveyInfo
        '
        Me.grpSurveyInfo.Controls.Add(Me.lblSubTitle_3_2)
        Me.grpSurveyInfo.Controls.Add(Me.lblSecederError)
        Me.grpSurveyInfo.Controls.Add(Me.lblSecederComp)
        Me.grpSurveyInfo.Controls.Add(Me.lblSecederPlan)
        Me.grpSurveyInfo.Controls.Add(Me.lblSubscriberError)
        Me.grpSurveyInfo.Controls.Add(Me.lblSubscriberComp)
        Me.grpSurveyInfo.Controls.Add(Me.lblSubscriberPlan)
        Me.grpSurveyInfo.Controls.Add(Me.lblAssuredError)
        Me.grpSurveyInfo.Controls.Add(Me.lblAssuredComp)
        Me.grpSurveyInfo.Controls.Add(Me.lblAssuredPlan)
        Me.grpSurveyInfo.Controls.Add(Me.lblRedRow_4)
        Me.grpSurveyInfo.Controls.Add(Me.lblRedRow_3)
        Me.grpSurveyInfo.Controls.Add(Me.lblRedRow_2)
        Me.grpSurveyInfo.Controls.Add(Me.lblTotalError)
        Me.grpSurveyInfo.Controls.Add(Me.lblRedRow_1)
        Me.grpSurveyInfo.Controls.Add(Me.lblTotalComp)
        Me.grpSurveyInfo.Controls.Add(Me.lblTotalPlan)
        Me.grpSurveyInfo.Controls.Add(Me.lblSubTitle_3_1)
        Me.grpSurveyInfo.Controls.Add(Me.lblRow_4)
        Me.grpSurveyInfo.Controls.Add(Me.lblRow_3)
        Me.grpSurveyInfo.Controls.Add(Me.lblRow_2)
        Me.grpSurveyInfo.Controls.Add(Me.lblRow_1)
        Me.grpSurveyInfo.Controls.Add(Me.lblSubTitle_2)
        Me.grpSurveyInfo.Controls.Add(Me.lblSubTitle_1)
        Me.grpSurveyInfo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpSurveyInfo.ForeColor = System.Drawing.Color.Black
        Me.grpSurveyInfo.Location = New System.Drawing.Point(215, 66)
        Me.grpSurveyInfo.Name = "grpSurveyInfo"
        Me.grpSurveyInfo.Size = New System.Drawing.Size(269, 92)
        Me.grpSurveyInfo.TabIndex = 5
        Me.grpSurveyInfo.TabStop = False
        Me.grpSurveyInfo.Text = "調査票枚数"
        '
        'lblSubTitle_3_2
        '
        Me.lblSubTitle_3_2.AutoSize = True
        Me.lblSubTitle_3_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSubTitle_3_2.ForeColor = System.Drawing.Color.Red
        Me.lblSubTitle_3_2.Location = New System.Drawing.Point(208, 15)
        Me.lblSubTitle_3_2.Name = "lblSubTitle_3_2"
        Me.lblSubTitle_3_2.Size = New System.Drawing.Size(41, 12)
        Me.lblSubTitle_3_2.TabIndex = 23
        Me.lblSubTitle_3_2.Text = "エラー"
        '
        'lblSecederError
        '
        Me.lblSecederError.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSecederError.ForeColor = System.Drawing.Color.Red
        Me.lblSecederError.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSecederError.Location = New System.Drawing.Point(208, 73)
        Me.lblSecederError.Name = "lblSecederError"
        Me.lblSecederError.Size = New System.Drawing.Size(41, 12)
        Me.lblSecederError.TabIndex = 22
        Me.lblSecederError.Text = "0"
        Me.lblSecederError.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSecederComp
        '
        Me.lblSecederComp.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSecederComp.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSecederComp.Location = New System.Drawing.Point(140, 73)
        Me.lblSecederComp.Name = "lblSecederComp"
        Me.lblSecederComp.Size = New System.Drawing.Size(41, 12)
        Me.lblSecederComp.TabIndex = 20
        Me.lblSecederComp.Text = "0"
        Me.lblSecederComp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSecederPlan
        '
        Me.lblSecederPlan.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSecederPlan.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSecederPlan.Location = New System.Drawing.Point(83, 73)
        Me.lblSecederPlan.Name = "lblSecederPlan"
        Me.lblSecederPlan.Size = New System.Drawing.Size(41, 12)
        Me.lblSecederPlan.TabIndex = 19
        Me.lblSecederPlan.Text = "0"
        Me.lblSecederPlan.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSubscriberError
        '
        Me.lblSubscriberError.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSubscriberError.ForeColor = System.Drawing.Color.Red
        Me.lblSubscriberError.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSubscriberError.Location = New System.Drawing.Point(208, 59)
        Me.lblSubscriberError.Name = "lblSubscriberError"
        Me.lblSubscriberError.Size = New System.Drawing.Size(41, 12)
        Me.lblSubscriberError.TabIndex = 17
        Me.lblSubscriberError.Text = "0"
        Me.lblSubscriberError.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSubscriberComp
        '
        Me.lblSubscriberComp.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSubscriberComp.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSubscriberComp.Location = New System.Drawing.Point(140, 59)
        Me.lblSubscriberComp.Name = "lblSubscriberComp"
        Me.lblSubscriberComp.Size = New System.Drawing.Size(41, 12)
        Me.lblSubscriberComp.TabIndex = 15
        Me.lblSubscriberComp.Text = "0"
        Me.lblSubscriberComp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSubscriberPlan
        '
        Me.lblSubscriberPlan.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSubscriberPlan.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSubscriberPlan.Location = New System.Drawing.Point(83, 59)
        Me.lblSubscriberPlan.Name = "lblSubscriberPlan"
        Me.lblSubscriberPlan.Size = New System.Drawing.Size(41, 12)
        Me.lblSubscriberPlan.TabIndex = 14
        Me.lblSubscriberPlan.Text = "0"
        Me.lblSubscriberPlan.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAssuredError
        '
        Me.lblAssuredError.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAssuredError.ForeColor = System.Drawing.Color.Red
        Me.lblAssuredError.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAssuredError.Location = New System.Drawing.Point(208, 45)
        Me.lblAssuredError.Name = "lblAssuredError"
        Me.lblAssuredError.Size = New System.Drawing.Size(41, 12)
        Me.lblAssuredError.TabIndex = 12
        Me.lblAssuredError.Text = "0"
        Me.lblAssuredError.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAssuredComp
        '
        Me.lblAssuredComp.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAssuredComp.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAssuredComp.Location = New System.Drawing.Point(140, 45)
        Me.lblAssuredComp.Name = "lblAssuredComp"
        Me.lblAssuredComp.Size = New System.Drawing.Size(41, 12)
        Me.lblAssuredComp.TabIndex = 10
        Me.lblAssuredComp.Text = "0"
        Me.lblAssuredComp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAssuredPlan
        '
        Me.lblAssuredPlan.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAssuredPlan.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAssuredPlan.Location = New System.Drawing.Point(83, 45)
        Me.lblAssuredPlan.Name = "lblAssuredPlan"
        Me.lblAssuredPlan.Size = New System.Drawing.Size(41, 12)
        Me.lblAssuredPlan.TabIndex = 9
        Me.lblAssuredPlan.Text = "0"
        Me.lblAssuredPlan.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRedRow_4
        '
        Me.lblRedRow_4.AutoSize = True
        Me.lblRedRow_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRedRow_4.ForeColor = System.Drawing.Color.Red
        Me.lblRedRow_4.Location = New System.Drawing.Point(196, 74)
        Me.lblRedRow_4.Name = "lblRedRow_4"
        Me.lblRedRow_4.Size = New System.Drawing.Size(65, 12)
        Me.lblRedRow_4.TabIndex = 21
        Me.lblRedRow_4.Text = "(        )"
        Me.lblRedRow_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRedRow_3
        '
        Me.lblRedRow_3.AutoSize = True
        Me.lblRedRow_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRedRow_3.ForeColor = System.Drawing.Color.Red
        Me.lblRedRow_3.Location = New System.Drawing.Point(196, 60)
        Me.lblRedRow_3.Name = "lblRedRow_3"
        Me.lblRedRow_3.Size = New System.Drawing.Size(65, 12)
        Me.lblRedRow_3.TabIndex = 16
        Me.lblRedRow_3.Text = "(        )"
        Me.lblRedRow_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRedRow_2
        '
        Me.lblRedRow_2.AutoSize = True
        Me.lblRedRow_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRedRow_2.ForeColor = System.Drawing.Color.Red
        Me.lblRedRow_2.Location = New System.Drawing.Point(196, 46)
        Me.lblRedRow_2.Name = "lblRedRow_2"
        Me.lblRedRow_2.Size = New System.Drawing.Size(65, 12)
        Me.lblRedRow_2.TabIndex = 11
        Me.lblRedRow_2.Text = "(        )"
        Me.lblRedRow_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTotalError
        '
        Me.lblTotalError.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalError.ForeColor = System.Drawing.Color.Red
        Me.lblTotalError.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTotalError.Location = New System.Drawing.Point(208, 27)
        Me.lblTotalError.Name = "lblTotalError"
        Me.lblTotalError.Size = New System.Drawing.Size(41, 12)
        Me.lblTotalError.TabIndex = 7
        Me.lblTotalError.Text = "0"
        Me.lblTotalError.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRedRow_1
        '
        Me.lblRedRow_1.AutoSize = True
        Me.lblRedRow_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRedRow_1.ForeColor = System.Drawing.Color.Red
        Me.lblRedRow_1.Location = New System.Drawing.Point(196, 28)
        Me.lblRedRow_1.Name = "lblRedRow_1"
        Me.lblRedRow_1.Size = New System.Drawing.Size(65, 12)
        Me.lblRedRow_1.TabIndex = 6
        Me.lblRedRow_1.Text = "(        )"
        Me.lblRedRow_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTotalComp
        '
        Me.lblTotalComp.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalComp.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTotalComp.Location = New System.Drawing.Point(140, 27)
        Me.lblTotalComp.Name = "lblTotalComp"
        Me.lblTotalComp.Size = New System.Drawing.Size(41, 12)
        Me.lblTotalComp.TabIndex = 5
        Me.lblTotalComp.Text = "0"
        Me.lblTotalComp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalPlan
        '
        Me.lblTotalPlan.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalPlan.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTotalPlan.Location = New System.Drawing.Point(83, 27)
        Me.lblTotalPlan.Name = "lblTotalPlan"
        Me.lblTotalPlan.Size = New System.Drawing.Size(41, 12)
        Me.lblTotalPlan.TabIndex = 4
        Me.lblTotalPlan.Text = "0"
        Me.lblTotalPlan.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSubTitle_3_1
        '
        Me.lblSubTitle_3_1.AutoSize = True
        Me.lblSubTitle_3_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSubTitle_3_1.ForeColor = System.Drawing.Color.Red
        Me.lblSubTitle_3_1.Location = New System.Drawing.Point(196, 15)
        Me.lblSubTitle_3_1.Name = "lblSubTitle_3_1"
        Me.lblSubTitle_3_1.Size = New System.Drawing.Size(65, 12)
        Me.lblSubTitle_3_1.TabIndex = 2
        Me.lblSubTitle_3_1.Text = "(        )"
        '
        'lblRow_4
        '
        Me.lblRow_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRow_4.Location = New System.Drawing.Point(6, 73)
        Me.lblRow_4.Name = "lblRow_4"
        Me.lblRow_4.Size = New System.Drawing.Size(184, 12)
        Me.lblRow_4.TabIndex = 18
        Me.lblRow_4.Text = "・脱 退 者：        /"
        Me.lblRow_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRow_3
        '
        Me.lblRow_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRow_3.Location = New System.Drawing.Point(6, 59)
        Me.lblRow_3.Name = "lblRow_3"
        Me.lblRow_3.Size = New System.Drawing.Size(184, 12)
        Me.lblRow_3.TabIndex = 13
        Me.lblRow_3.Text = "・加 入 者：        /"
        Me.lblRow_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRow_2
        '
        Me.lblRow_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRow_2.Location = New System.Drawing.Point(6, 45)
        Me.lblRow_2.Name = "lblRow_2"
        Me.lblRow_2.Size = New System.Drawing.Size(184, 12)
        Me.lblRow_2.TabIndex = 8
        Me.lblRow_2.Text = "・被保険者：        /"
        Me.lblRow_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRow_1
        '
        Me.lblRow_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRow_1.Location = New System.Drawing.Point(6, 27)
        Me.lblRow_1.Name = "lblRow_1"
        Me.lblRow_1.Size = New System.Drawing.Size(184, 12)
        Me.lblRow_1.TabIndex = 3
        Me.lblRow_1.Text = "現　枚　数：        /"
        Me.lblRow_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSubTitle_2
        '
        Me.lblSubTitle_2.AutoSize = True
        Me.lblSubTitle_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSubTitle_2.Location = New System.Drawing.Point(137, 15)
        Me.lblSubTitle_2.Name = "lblSubTitle_2"
        Me.lblSubTitle_2.Size = New System.Drawing.Size(53, 12)
        Me.lblSubTitle_2.TabIndex = 1
        Me.lblSubTitle_2.Text = "作成済み"
        '
        'lblSubTitle_1
        '
        Me.lblSubTitle_1.AutoSize = True
        Me.lblSubTitle_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSubTitle_1.Location = New System.Drawing.Point(78, 15)
        Me.lblSubTitle_1.Name = "lblSubTitle_1"
        Me.lblSubTitle_1.Size = New System.Drawing.Size(53, 12)
        Me.lblSubTitle_1.TabIndex = 0
        Me.lblSubTitle_1.Text = "作成予定"
        '
        'btnMakeFile
        '
        Me.btnMakeFile.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnMakeFile.Location = New System.Drawing.Point(19, 271)
        Me.btnMakeFile.Name = "btnMakeFile"
        Me.btnMakeFile.Size = New System.Drawing.Size(160, 27)
        Me.btnMakeFile.TabIndex = 6
        Me.btnMakeFile.Text = "提出用ファイル作成"
        Me.totMenu.SetToolTip(Me.btnMakeFile, "提出用ファイルを作成します")
        Me.btnMakeFile.UseVisualStyleBackColor = True
        '
        'lblKihon
        '
        Me.lblKihon.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKihon.ForeColor = System.Drawing.Color.Blue
        Me.lblKihon.Location = New System.Drawing.Point(7, 34)
        Me.lblKihon.Name = "lblKihon"
        Me.lblKihon.Size = New System.Drawing.Size(490, 18)
        Me.lblKihon.TabIndex = 1
        Me.lblKihon.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblYear
        '
        Me.lblYear.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblYear.ForeColor = System.Drawing.Color.Blue
        Me.lblYear.Location = New System.Drawing.Point(7, 16)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Size = New System.Drawing.Size(490, 18)
        Me.lblYear.TabIndex = 0
        Me.lblYear.Text = "年度"
        Me.lblYear.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlUseDivisionC
        '
        Me.pnlUseDivisionC.Controls.Add(Me.btnSurvey_C)
        Me.pnlUseDivisionC.Controls.Add(Me.btnSurveyList_C)
        Me.pnlUseDivisionC.Controls.Add(Me.btnAttach_C)
        Me.pnlUseDivisionC.Controls.Add(Me.btnReceptData_C)
        Me.pnlUseDivisionC.Location = New System.Drawing.Point(19, 72)
        Me.pnlUseDivisionC.Name = "pnlUseDivisionC"
        Me.pnlUseDivisionC.Size = New System.Drawing.Size(377, 204)
        Me.pnlUseDivisionC.TabIndex = 4
        '
        'btnSurvey_C
        '
        Me.btnSurvey_C.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnSurvey_C.Location = New System.Drawing.Point(217, 167)
        Me.btnSurvey_C.Name = "btnSurvey_C"
        Me.btnSurvey_C.Size = New System.Drawing.Size(160, 27)
        Me.btnSurvey_C.TabIndex = 3
        Me.btnSurvey_C.Text = "調査票修正"
        Me.totMenu.SetToolTip(Me.btnSurvey_C, "調査票データ検索画面を表示します")
        Me.btnSurvey_C.UseVisualStyleBackColor = True
        '
        'btnSurveyList_C
        '
        Me.btnSurveyList_C.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnSurveyList_C.Location = New System.Drawing.Point(217, 134)
        Me.btnSurveyList_C.Name = "btnSurveyList_C"
        Me.btnSurveyList_C.Size = New System.Drawing.Size(160, 27)
        Me.btnSurveyList_C.TabIndex = 2
        Me.btnSurveyList_C.Text = "調査票作成一覧"
        Me.totMenu.SetToolTip(Me.btnSurveyList_C, "調査票作成一覧画面を表示します")
        Me.btnSurveyList_C.UseVisualStyleBackColor = True
        '
        'btnAttach_C
        '
        Me.btnAttach_C.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnAttach_C.Location = New System.Drawing.Point(217, 101)
        Me.btnAttach_C.Name = "btnAttach_C"
        Me.btnAttach_C.Size = New System.Drawing.Size(160, 27)
        Me.btnAttach_C.TabIndex = 1
        Me.btnAttach_C.Text = "添付書修正"
        Me.totMenu.SetToolTip(Me.btnAttach_C, "添付書作成画面を表示します")
        Me.btnAttach_C.UseVisualStyleBackColor = True
        '
        'btnReceptData_C
        '
        Me.btnReceptData_C.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnReceptData_C.Location = New System.Drawing.Point(0, 0)
        Me.btnReceptData_C.Name = "btnReceptData_C"
        Me.btnReceptData_C.Size = New System.Drawing.Size(160, 27)
        Me.btnReceptData_C.TabIndex = 0
        Me.btnReceptData_C.Text = "データ受付"
        Me.totMenu.SetToolTip(Me.btnReceptData_C, "データ受付画面を表示します")
        Me.btnReceptData_C.UseVisualStyleBackColor = True
        '
        'pnlUseDivisionB
        '
        Me.pnlUseDivisionB.Controls.Add(Me.btnSurvey_B)
        Me.pnlUseDivisionB.Controls.Add(Me.btnSurveyList_B)
        Me.pnlUseDivisionB.Controls.Add(Me.btnReceptData_B)
        Me.pnlUseDivisionB.Controls.Add(Me.btnAttach_B)
        Me.pnlUseDivisionB.Location = New System.Drawing.Point(19, 72)
        Me.pnlUseDivisionB.Name = "pnlUseDivisionB"
        Me.pnlUseDivisionB.Size = New System.Drawing.Size(377, 204)
        Me.pnlUseDivisionB.TabIndex = 3
        '
        'btnSurvey_B
        '
        Me.btnSurvey_B.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnSurvey_B.Location = New System.Drawing.Point(217, 134)
        Me.btnSurvey_B.Name = "btnSurvey_B"
        Me.btnSurvey_B.Size = New System.Drawing.Size(160, 27)
        Me.btnSurvey_B.TabIndex = 3
        Me.btnSurvey_B.Text = "調査票修正"
        Me.totMenu.SetToolTip(Me.btnSurvey_B, "調査票データ検索画面を表示します")
        Me.btnSurvey_B.UseVisualStyleBackColor = True
        '
        'btnSurveyList_B
        '
        Me.btnSurveyList_B.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnSurveyList_B.Location = New System.Drawing.Point(217, 101)
        Me.btnSurveyList_B.Name = "btnSurveyList_B"
        Me.btnSurveyList_B.Size = New System.Drawing.Size(160, 27)
        Me.btnSurveyList_B.TabIndex = 2
        Me.btnSurveyList_B.Text = "調査票作成一覧"
        Me.totMenu.SetToolTip(Me.btnSurveyList_B, "調査票作成一覧画面を表示します")
        Me.btnSurveyList_B.UseVisualStyleBackColor = True
        '
        'btnReceptData_B
        '
        Me.btnReceptData_B.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnReceptData_B.Location = New System.Drawing.Point(0, 51)
        Me.btnReceptData_B.Name = "btnReceptData_B"
        Me.btnReceptData_B.Size = New System.Drawing.Size(160, 27)
        Me.btnReceptData_B.TabIndex = 1
        Me.btnReceptData_B.Text = "データ受付"
        Me.totMenu.SetToolTip(Me.btnReceptData_B, "データ受付画面を表示します")
        Me.btnReceptData_B.UseVisualStyleBackColor = True
        '
        'btnAttach_B
        '
        Me.btnAttach_B.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnAttach_B.Location = New System.Drawing.Point(0, 0)
        Me.btnAttach_B.Name = "btnAttach_B"
        Me.btnAttach_B.Size = New System.Drawing.Size(160, 27)
        Me.btnAttach_B.TabIndex = 0
        Me.btnAttach_B.Text = "添付書作成"
        Me.totMenu.SetToolTip(Me.btnAttach_B, "添付書作成画面を表示します")
        Me.btnAttach_B.UseVisualStyleBackColor = True
        '
        'pnlUseDivisionA
        '
        Me.pnlUseDivisionA.Controls.Add(Me.btnSurveyList_A)
        Me.pnlUseDivisionA.Controls.Add(Me.btnSurvey_A)
        Me.pnlUseDivisionA.Controls.Add(Me.btnAttach_A)
        Me.pnlUseDivisionA.Location = New System.Drawing.Point(19, 72)
        Me.pnlUseDivisionA.Name = "pnlUseDivisionA"
        Me.pnlUseDivisionA.Size = New System.Drawing.Size(377, 204)
        Me.pnlUseDivisionA.TabIndex = 2
        '
        'btnSurveyList_A
        '
        Me.btnSurveyList_A.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnSurveyList_A.Location = New System.Drawing.Point(217, 101)
        Me.btnSurveyList_A.Name = "btnSurveyList_A"
        Me.btnSurveyList_A.Size = New System.Drawing.Size(160, 27)
        Me.btnSurveyList_A.TabIndex = 2
        Me.btnSurveyList_A.Text = "調査票作成一覧"
        Me.totMenu.SetToolTip(Me.btnSurveyList_A, "調査票作成一覧画面を表示します")
        Me.btnSurveyList_A.UseVisualStyleBackColor = True
        '
        'btnSurvey_A
        '
        Me.btnSurvey_A.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnSurvey_A.Location = New System.Drawing.Point(0, 51)
        Me.btnSurvey_A.Name = "btnSurvey_A"
        Me.btnSurvey_A.Size = New System.Drawing.Size(160, 27)
        Me.btnSurvey_A.TabIndex = 1
        Me.btnSurvey_A.Text = "調査票作成"
        Me.totMenu.SetToolTip(Me.btnSurvey_A, "調査票データ検索画面を表示します")
        Me.btnSurvey_A.UseVisualStyleBackColor = True
        '
        'btnAttach_A
        '
        Me.btnAttach_A.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnAttach_A.Location = New System.Drawing.Point(0, 0)
        Me.btnAttach_A.Name = "btnAttach_A"
        Me.btnAttach_A.Size = New System.Drawing.Size(160, 27)
        Me.btnAttach_A.TabIndex = 0
        Me.btnAttach_A.Text = "添付書作成"
        Me.totMenu.SetToolTip(Me.btnAttach_A, "添付書作成画面を表示します")
        Me.btnAttach_A.UseVisualStyleBackColor = True
        '
        'lblCol_1
        '
        Me.lblCol_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCol_1.Location = New System.Drawing.Point(185, 280)
        Me.lblCol_1.Name = "lblCol_1"
        Me.lblCol_1.Size = New System.Drawing.Size(137, 12)
        Me.lblCol_1.TabIndex = 7
        Me.lblCol_1.Text = "[ 作成日：           ]"
        Me.lblCol_1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblUseDivision
        '
        Me.lblUseDivision.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.lblUseDivision.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUseDivision.Location = New System.Drawing.Point(310, 1)
        Me.lblUseDivision.Name = "lblUseDivision"
        Me.lblUseDivision.Size = New System.Drawing.Size(201, 16)
        Me.lblUseDivision.TabIndex = 1
        Me.lblUseDivision.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'frmMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.CancelButton = Me.btnEnd
        Me.ClientSize = New System.Drawing.Size(510, 364)
        Me.Controls.Add(Me.lblUseDivision)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.grpMain)
        Me.Controls.Add(Me.btnEnd)
        Me.Controls.Add(Me.btnConfig)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMenu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.grpMain.ResumeLayout(False)
        Me.grpSurveyInfo.ResumeLayout(False)
        Me.grpSurveyInfo.PerformLayout()
        Me.pnlUseDivisionC.ResumeLayout(False)
        Me.pnlUseDivisionB.ResumeLayout(False)
        Me.pnlUseDivisionA.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents btnConfig As System.Windows.Forms.Button
    Friend WithEvents btnEnd As System.Windows.Forms.Button
    Friend WithEvents grpMain As System.Windows.Forms.GroupBox
    Friend WithEvents lblKihon As System.Windows.Forms.Label
    Friend WithEvents lblYear As System.Windows.Forms.Label
    Friend WithEvents btnMakeFile As System.Windows.Forms.Button
    Friend WithEvents grpSurveyInfo As System.Windows.Forms.GroupBox
    Friend WithEvents lblSubTitle_2 As System.Windows.Forms.Label
    Friend WithEvents lblSubTitle_1 As System.Windows.Forms.Label
    Friend WithEvents lblRow_1 As System.Windows.Forms.Label
    Friend WithEvents lblRow_4 As System.Windows.Forms.Label
    Friend WithEvents lblRow_3 As System.Windows.Forms.Label
    Friend WithEvents lblRow_2 As System.Windows.Forms.Label
    Friend WithEvents lblSubTitle_3_1 As System.Windows.Forms.Label
    Friend WithEvents lblTotalPlan As System.Windows.Forms.Label
    Friend WithEvents lblTotalComp As System.Windows.Forms.Label
    Friend WithEvents lblSecederError As System.Windows.Forms.Label
    Friend WithEvents lblSecederComp As System.Windows.Forms.Label
    Friend WithEvents lblSecederPlan As System.Windows.Forms.Label
    Friend WithEvents lblSubscriberError As System.Windows.Forms.Label
    Friend WithEvents lblSubscriberComp As System.Windows.Forms.Label
    Friend WithEvents lblSubscriberPlan As System.Windows.Forms.Label
    Friend WithEvents lblAssuredError As System.Windows.Forms.Label
    Friend WithEvents lblAssuredComp As System.Windows.Forms.Label
    Friend WithEvents lblAssuredPlan As System.Windows.Forms.Label
    Friend WithEvents lblRedRow_4 As System.Windows.Forms.Label
    Friend WithEvents lblRedRow_3 As System.Windows.Forms.Label
    Friend WithEvents lblRedRow_2 As System.Windows.Forms.Label
    Friend WithEvents lblTotalError As System.Windows.Forms.Label
    Friend WithEvents lblRedRow_1 As System.Windows.Forms.Label
    Friend WithEvents lblCol_1 As System.Windows.Forms.Label
    Friend WithEvents lblUseDivision As System.Windows.Forms.Label
    Friend WithEvents pnlUseDivisionA As System.Windows.Forms.Panel
    Friend WithEvents btnSurveyList_A As System.Windows.Forms.Button
    Friend WithEvents btnSurvey_A As System.Windows.Forms.Button
    Friend WithEvents btnAttach_A As System.Windows.Forms.Button
    Friend WithEvents pnlUseDivisionB As System.Windows.Forms.Panel
    Friend WithEvents btnSurvey_B As System.Windows.Forms.Button
    Friend WithEvents btnSurveyList_B As System.Windows.Forms.Button
    Friend WithEvents btnReceptData_B As System.Windows.Forms.Button
    Friend WithEvents btnAttach_B As System.Windows.Forms.Button
    Friend WithEvents pnlUseDivisionC As System.Windows.Forms.Panel
    Friend WithEvents btnSurvey_C As System.Windows.Forms.Button
    Friend WithEvents btnSurveyList_C As System.Windows.Forms.Button
    Friend WithEvents btnAttach_C As System.Windows.Forms.Button
    Friend WithEvents btnReceptData_C As System.Windows.Forms.Button
    Friend WithEvents lblMakeDate As System.Windows.Forms.Label
    Friend WithEvents totMenu As System.Windows.Forms.ToolTip
    Friend WithEvents lblSubTitle_3_2 As System.Windows.Forms.Label

End Class
