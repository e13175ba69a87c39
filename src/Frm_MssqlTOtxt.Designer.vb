<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_MssqlTOtxt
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column27 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.DataGridView3 = New System.Windows.Forms.DataGridView()
        Me.Column28 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column29 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column30 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column31 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column32 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column33 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column34 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column35 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column36 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column37 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column38 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column39 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column40 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column41 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column111 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.DataGridView4 = New System.Windows.Forms.DataGridView()
        Me.Column42 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column43 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column44 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column45 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column46 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column47 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column48 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column49 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column50 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column51 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column52 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column53 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column54 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column55 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column56 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column57 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column58 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column59 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column60 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column112 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.DataGridView5 = New System.Windows.Forms.DataGridView()
        Me.Column61 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column62 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column63 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column64 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column65 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column66 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column67 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column68 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column69 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column70 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column71 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column72 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column73 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column74 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column75 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column76 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column77 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column78 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column79 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column80 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.DataGridView6 = New System.Windows.Forms.DataGridView()
        Me.Column81 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column82 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column83 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column84 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column85 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column86 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column87 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column88 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column89 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column90 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column91 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column92 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column93 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column94 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column95 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column96 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column97 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column98 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column99 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column100 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column101 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column102 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column103 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.DataGridView7 = New System.Windows.Forms.DataGridView()
        Me.Column104 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column105 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column106 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column107 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column108 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column109 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column110 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.DataGridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.DataGridView5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        CType(Me.DataGridView6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        CType(Me.DataGridView7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.DateTimePicker1)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1160, 112)
        Me.Panel1.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Angsana New", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.Location = New System.Drawing.Point(65, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(446, 42)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "รพสต  ส่งออก สิทธิประกันสังคม OPD-SSOP_RPST"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(849, 83)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(197, 17)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "ข้อมูล บันทึกใน D:\Export_RPST"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(287, 49)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(157, 41)
        Me.Button2.TabIndex = 9
        Me.Button2.Text = "แสดงข้อมูล"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Location = New System.Drawing.Point(72, 59)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(200, 22)
        Me.DateTimePicker1.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(31, 62)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 17)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "วันที่  "
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(849, 27)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(268, 50)
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "Export 3 file MD5  Zip"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 655)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1160, 22)
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.TabControl1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 112)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1160, 543)
        Me.Panel2.TabIndex = 2
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1160, 543)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.DataGridView1)
        Me.TabPage7.Location = New System.Drawing.Point(4, 25)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(1152, 514)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Tran-ID"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersWidth = 5
        Me.DataGridView1.RowTemplate.Height = 24
        Me.DataGridView1.Size = New System.Drawing.Size(1152, 514)
        Me.DataGridView1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.DataGridView2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1152, 514)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "BILLTRAN"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column8, Me.Column9, Me.Column10, Me.Column11, Me.Column12, Me.Column13, Me.Column14, Me.Column15, Me.Column16, Me.Column17, Me.Column18, Me.Column19, Me.Column20, Me.Column21, Me.Column22, Me.Column23, Me.Column24, Me.Column25, Me.Column26, Me.Column27})
        Me.DataGridView2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView2.Location = New System.Drawing.Point(3, 3)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.RowHeadersWidth = 5
        Me.DataGridView2.RowTemplate.Height = 24
        Me.DataGridView2.Size = New System.Drawing.Size(1146, 508)
        Me.DataGridView2.TabIndex = 0
        '
        'Column8
        '
        Me.Column8.HeaderText = "Station"
        Me.Column8.Name = "Column8"
        '
        'Column9
        '
        Me.Column9.HeaderText = "Authcode"
        Me.Column9.Name = "Column9"
        '
        'Column10
        '
        Me.Column10.HeaderText = "DTtran"
        Me.Column10.Name = "Column10"
        '
        'Column11
        '
        Me.Column11.HeaderText = "Hcode"
        Me.Column11.Name = "Column11"
        '
        'Column12
        '
        Me.Column12.HeaderText = "Invno"
        Me.Column12.Name = "Column12"
        '
        'Column13
        '
        Me.Column13.HeaderText = "Billno"
        Me.Column13.Name = "Column13"
        '
        'Column14
        '
        Me.Column14.HeaderText = "HN"
        Me.Column14.Name = "Column14"
        '
        'Column15
        '
        Me.Column15.HeaderText = "MemberNo"
        Me.Column15.Name = "Column15"
        '
        'Column16
        '
        Me.Column16.HeaderText = "Amount"
        Me.Column16.Name = "Column16"
        '
        'Column17
        '
        Me.Column17.HeaderText = "Paid"
        Me.Column17.Name = "Column17"
        '
        'Column18
        '
        Me.Column18.HeaderText = "VerCode"
        Me.Column18.Name = "Column18"
        '
        'Column19
        '
        Me.Column19.HeaderText = "Tflag"
        Me.Column19.Name = "Column19"
        '
        'Column20
        '
        Me.Column20.HeaderText = "Pid"
        Me.Column20.Name = "Column20"
        '
        'Column21
        '
        Me.Column21.HeaderText = "Name"
        Me.Column21.Name = "Column21"
        '
        'Column22
        '
        Me.Column22.HeaderText = "HMain"
        Me.Column22.Name = "Column22"
        '
        'Column23
        '
        Me.Column23.HeaderText = "PayPlan"
        Me.Column23.Name = "Column23"
        '
        'Column24
        '
        Me.Column24.HeaderText = "ClaimAmt"
        Me.Column24.Name = "Column24"
        '
        'Column25
        '
        Me.Column25.HeaderText = "OtherPayplan"
        Me.Column25.Name = "Column25"
        '
        'Column26
        '
        Me.Column26.HeaderText = "OtherPay"
        Me.Column26.Name = "Column26"
        '
        'Column27
        '
        Me.Column27.HeaderText = "PayDate"
        Me.Column27.Name = "Column27"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.DataGridView3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1152, 514)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "BillItems"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'DataGridView3
        '
        Me.DataGridView3.AllowUserToAddRows = False
        Me.DataGridView3.AllowUserToDeleteRows = False
        Me.DataGridView3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column28, Me.Column29, Me.Column30, Me.Column31, Me.Column32, Me.Column33, Me.Column34, Me.Column35, Me.Column36, Me.Column37, Me.Column38, Me.Column39, Me.Column40, Me.Column41, Me.Column111})
        Me.DataGridView3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView3.Location = New System.Drawing.Point(3, 3)
        Me.DataGridView3.Name = "DataGridView3"
        Me.DataGridView3.RowHeadersWidth = 5
        Me.DataGridView3.RowTemplate.Height = 24
        Me.DataGridView3.Size = New System.Drawing.Size(1146, 508)
        Me.DataGridView3.TabIndex = 0
        '
        'Column28
        '
        Me.Column28.HeaderText = "Invno"
        Me.Column28.Name = "Column28"
        '
        'Column29
        '
        Me.Column29.HeaderText = "SvDate"
        Me.Column29.Name = "Column29"
        '
        'Column30
        '
        Me.Column30.HeaderText = "BillMuad"
        Me.Column30.Name = "Column30"
        '
        'Column31
        '
        Me.Column31.HeaderText = "LCCode"
        Me.Column31.Name = "Column31"
        '
        'Column32
        '
        Me.Column32.HeaderText = "STDCode"
        Me.Column32.Name = "Column32"
        '
        'Column33
        '
        Me.Column33.HeaderText = "Desc"
        Me.Column33.Name = "Column33"
        '
        'Column34
        '
        Me.Column34.HeaderText = "QTY"
        Me.Column34.Name = "Column34"
        '
        'Column35
        '
        Me.Column35.HeaderText = "UP"
        Me.Column35.Name = "Column35"
        '
        'Column36
        '
        Me.Column36.HeaderText = "ChargeAmt"
        Me.Column36.Name = "Column36"
        '
        'Column37
        '
        Me.Column37.HeaderText = "ClaimUP"
        Me.Column37.Name = "Column37"
        '
        'Column38
        '
        Me.Column38.HeaderText = "ClaimAmount"
        Me.Column38.Name = "Column38"
        '
        'Column39
        '
        Me.Column39.HeaderText = "SvRefID"
        Me.Column39.Name = "Column39"
        '
        'Column40
        '
        Me.Column40.HeaderText = "ClaimCat"
        Me.Column40.Name = "Column40"
        '
        'Column41
        '
        Me.Column41.HeaderText = "PayDate"
        Me.Column41.Name = "Column41"
        '
        'Column111
        '
        Me.Column111.HeaderText = "Error"
        Me.Column111.Name = "Column111"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.DataGridView4)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(1152, 514)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Dispensing"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'DataGridView4
        '
        Me.DataGridView4.AllowUserToAddRows = False
        Me.DataGridView4.AllowUserToDeleteRows = False
        Me.DataGridView4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView4.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column42, Me.Column43, Me.Column44, Me.Column45, Me.Column46, Me.Column47, Me.Column48, Me.Column49, Me.Column50, Me.Column51, Me.Column52, Me.Column53, Me.Column54, Me.Column55, Me.Column56, Me.Column57, Me.Column58, Me.Column59, Me.Column60, Me.Column112})
        Me.DataGridView4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView4.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView4.Name = "DataGridView4"
        Me.DataGridView4.RowHeadersWidth = 5
        Me.DataGridView4.RowTemplate.Height = 24
        Me.DataGridView4.Size = New System.Drawing.Size(1152, 514)
        Me.DataGridView4.TabIndex = 0
        '
        'Column42
        '
        Me.Column42.HeaderText = "ProviderID"
        Me.Column42.Name = "Column42"
        '
        'Column43
        '
        Me.Column43.HeaderText = "Dispid"
        Me.Column43.Name = "Column43"
        '
        'Column44
        '
        Me.Column44.HeaderText = "Invno"
        Me.Column44.Name = "Column44"
        '
        'Column45
        '
        Me.Column45.HeaderText = "HN"
        Me.Column45.Name = "Column45"
        '
        'Column46
        '
        Me.Column46.HeaderText = "PID"
        Me.Column46.Name = "Column46"
        '
        'Column47
        '
        Me.Column47.HeaderText = "Prescdt"
        Me.Column47.Name = "Column47"
        '
        'Column48
        '
        Me.Column48.HeaderText = "Dispdt"
        Me.Column48.Name = "Column48"
        '
        'Column49
        '
        Me.Column49.HeaderText = "Prescb"
        Me.Column49.Name = "Column49"
        '
        'Column50
        '
        Me.Column50.HeaderText = "Itemcnt"
        Me.Column50.Name = "Column50"
        '
        'Column51
        '
        Me.Column51.HeaderText = "ChargeAmt"
        Me.Column51.Name = "Column51"
        '
        'Column52
        '
        Me.Column52.HeaderText = "ClaimAmt"
        Me.Column52.Name = "Column52"
        '
        'Column53
        '
        Me.Column53.HeaderText = "Paid"
        Me.Column53.Name = "Column53"
        '
        'Column54
        '
        Me.Column54.HeaderText = "OtherPay"
        Me.Column54.Name = "Column54"
        '
        'Column55
        '
        Me.Column55.HeaderText = "Reimburser"
        Me.Column55.Name = "Column55"
        '
        'Column56
        '
        Me.Column56.HeaderText = "BenefitPlan"
        Me.Column56.Name = "Column56"
        '
        'Column57
        '
        Me.Column57.HeaderText = "DispeStat"
        Me.Column57.Name = "Column57"
        '
        'Column58
        '
        Me.Column58.HeaderText = "SvID"
        Me.Column58.Name = "Column58"
        '
        'Column59
        '
        Me.Column59.HeaderText = "DayCover"
        Me.Column59.Name = "Column59"
        '
        'Column60
        '
        Me.Column60.HeaderText = "PayDate"
        Me.Column60.Name = "Column60"
        '
        'Column112
        '
        Me.Column112.HeaderText = "Error"
        Me.Column112.Name = "Column112"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.DataGridView5)
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(1152, 514)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "DispensItems"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'DataGridView5
        '
        Me.DataGridView5.AllowUserToAddRows = False
        Me.DataGridView5.AllowUserToDeleteRows = False
        Me.DataGridView5.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView5.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column61, Me.Column62, Me.Column63, Me.Column64, Me.Column65, Me.Column66, Me.Column67, Me.Column68, Me.Column69, Me.Column70, Me.Column71, Me.Column72, Me.Column73, Me.Column74, Me.Column75, Me.Column76, Me.Column77, Me.Column78, Me.Column79, Me.Column80})
        Me.DataGridView5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView5.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView5.Name = "DataGridView5"
        Me.DataGridView5.RowHeadersWidth = 5
        Me.DataGridView5.RowTemplate.Height = 24
        Me.DataGridView5.Size = New System.Drawing.Size(1152, 514)
        Me.DataGridView5.TabIndex = 0
        '
        'Column61
        '
        Me.Column61.HeaderText = "DispID"
        Me.Column61.Name = "Column61"
        '
        'Column62
        '
        Me.Column62.HeaderText = "PrdCat"
        Me.Column62.Name = "Column62"
        '
        'Column63
        '
        Me.Column63.HeaderText = "Hospdrgid"
        Me.Column63.Name = "Column63"
        '
        'Column64
        '
        Me.Column64.HeaderText = "DrgID"
        Me.Column64.Name = "Column64"
        '
        'Column65
        '
        Me.Column65.HeaderText = "dfsCode"
        Me.Column65.Name = "Column65"
        '
        'Column66
        '
        Me.Column66.HeaderText = "dfsText"
        Me.Column66.Name = "Column66"
        '
        'Column67
        '
        Me.Column67.HeaderText = "Packsize"
        Me.Column67.Name = "Column67"
        '
        'Column68
        '
        Me.Column68.HeaderText = "sigCode"
        Me.Column68.Name = "Column68"
        '
        'Column69
        '
        Me.Column69.HeaderText = "sigText"
        Me.Column69.Name = "Column69"
        '
        'Column70
        '
        Me.Column70.HeaderText = "Quantity"
        Me.Column70.Name = "Column70"
        '
        'Column71
        '
        Me.Column71.HeaderText = "UnitPrice"
        Me.Column71.Name = "Column71"
        '
        'Column72
        '
        Me.Column72.HeaderText = "ChargeAmt"
        Me.Column72.Name = "Column72"
        '
        'Column73
        '
        Me.Column73.HeaderText = "ReimbPrice"
        Me.Column73.Name = "Column73"
        '
        'Column74
        '
        Me.Column74.HeaderText = "ReimbAmt"
        Me.Column74.Name = "Column74"
        '
        'Column75
        '
        Me.Column75.HeaderText = "PrdSeCode"
        Me.Column75.Name = "Column75"
        '
        'Column76
        '
        Me.Column76.HeaderText = "Claimcont"
        Me.Column76.Name = "Column76"
        '
        'Column77
        '
        Me.Column77.HeaderText = "ClaimCat"
        Me.Column77.Name = "Column77"
        '
        'Column78
        '
        Me.Column78.HeaderText = "MultiDisp"
        Me.Column78.Name = "Column78"
        '
        'Column79
        '
        Me.Column79.HeaderText = "SupplyFor"
        Me.Column79.Name = "Column79"
        '
        'Column80
        '
        Me.Column80.HeaderText = "Paydate"
        Me.Column80.Name = "Column80"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.DataGridView6)
        Me.TabPage5.Location = New System.Drawing.Point(4, 25)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(1152, 514)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "OPServices"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'DataGridView6
        '
        Me.DataGridView6.AllowUserToAddRows = False
        Me.DataGridView6.AllowUserToDeleteRows = False
        Me.DataGridView6.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView6.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column81, Me.Column82, Me.Column83, Me.Column84, Me.Column85, Me.Column86, Me.Column87, Me.Column88, Me.Column89, Me.Column90, Me.Column91, Me.Column92, Me.Column93, Me.Column94, Me.Column95, Me.Column96, Me.Column97, Me.Column98, Me.Column99, Me.Column100, Me.Column101, Me.Column102, Me.Column103})
        Me.DataGridView6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView6.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView6.Name = "DataGridView6"
        Me.DataGridView6.RowHeadersWidth = 5
        Me.DataGridView6.RowTemplate.Height = 24
        Me.DataGridView6.Size = New System.Drawing.Size(1152, 514)
        Me.DataGridView6.TabIndex = 0
        '
        'Column81
        '
        Me.Column81.HeaderText = "Invno"
        Me.Column81.Name = "Column81"
        '
        'Column82
        '
        Me.Column82.HeaderText = "SvID"
        Me.Column82.Name = "Column82"
        '
        'Column83
        '
        Me.Column83.HeaderText = "Class"
        Me.Column83.Name = "Column83"
        '
        'Column84
        '
        Me.Column84.HeaderText = "Hcode"
        Me.Column84.Name = "Column84"
        '
        'Column85
        '
        Me.Column85.HeaderText = "HN"
        Me.Column85.Name = "Column85"
        '
        'Column86
        '
        Me.Column86.HeaderText = "Pid"
        Me.Column86.Name = "Column86"
        '
        'Column87
        '
        Me.Column87.HeaderText = "CareAccount"
        Me.Column87.Name = "Column87"
        '
        'Column88
        '
        Me.Column88.HeaderText = "TypeServ"
        Me.Column88.Name = "Column88"
        '
        'Column89
        '
        Me.Column89.HeaderText = "TypeIn"
        Me.Column89.Name = "Column89"
        '
        'Column90
        '
        Me.Column90.HeaderText = "TypeOut"
        Me.Column90.Name = "Column90"
        '
        'Column91
        '
        Me.Column91.HeaderText = "DTAppoint"
        Me.Column91.Name = "Column91"
        '
        'Column92
        '
        Me.Column92.HeaderText = "SvPID"
        Me.Column92.Name = "Column92"
        '
        'Column93
        '
        Me.Column93.HeaderText = "Clinic"
        Me.Column93.Name = "Column93"
        '
        'Column94
        '
        Me.Column94.HeaderText = "BegDT"
        Me.Column94.Name = "Column94"
        '
        'Column95
        '
        Me.Column95.HeaderText = "EndDT"
        Me.Column95.Name = "Column95"
        '
        'Column96
        '
        Me.Column96.HeaderText = "LcCode"
        Me.Column96.Name = "Column96"
        '
        'Column97
        '
        Me.Column97.HeaderText = "CodeSet"
        Me.Column97.Name = "Column97"
        '
        'Column98
        '
        Me.Column98.HeaderText = "STDCode"
        Me.Column98.Name = "Column98"
        '
        'Column99
        '
        Me.Column99.HeaderText = "SvCharge"
        Me.Column99.Name = "Column99"
        '
        'Column100
        '
        Me.Column100.HeaderText = "Completion"
        Me.Column100.Name = "Column100"
        '
        'Column101
        '
        Me.Column101.HeaderText = "SvTxCode"
        Me.Column101.Name = "Column101"
        '
        'Column102
        '
        Me.Column102.HeaderText = "ClaimCat"
        Me.Column102.Name = "Column102"
        '
        'Column103
        '
        Me.Column103.HeaderText = "PayDate"
        Me.Column103.Name = "Column103"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.DataGridView7)
        Me.TabPage6.Location = New System.Drawing.Point(4, 25)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(1152, 514)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "OPDx"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'DataGridView7
        '
        Me.DataGridView7.AllowUserToAddRows = False
        Me.DataGridView7.AllowUserToDeleteRows = False
        Me.DataGridView7.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView7.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column104, Me.Column105, Me.Column106, Me.Column107, Me.Column108, Me.Column109, Me.Column110})
        Me.DataGridView7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView7.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView7.Name = "DataGridView7"
        Me.DataGridView7.RowHeadersWidth = 5
        Me.DataGridView7.RowTemplate.Height = 24
        Me.DataGridView7.Size = New System.Drawing.Size(1152, 514)
        Me.DataGridView7.TabIndex = 0
        '
        'Column104
        '
        Me.Column104.HeaderText = "Class"
        Me.Column104.Name = "Column104"
        '
        'Column105
        '
        Me.Column105.HeaderText = "SvID"
        Me.Column105.Name = "Column105"
        '
        'Column106
        '
        Me.Column106.HeaderText = "SL"
        Me.Column106.Name = "Column106"
        '
        'Column107
        '
        Me.Column107.HeaderText = "CodeSet"
        Me.Column107.Name = "Column107"
        '
        'Column108
        '
        Me.Column108.HeaderText = "Code"
        Me.Column108.Name = "Column108"
        '
        'Column109
        '
        Me.Column109.HeaderText = "Desc"
        Me.Column109.Name = "Column109"
        '
        'Column110
        '
        Me.Column110.HeaderText = "PayDate"
        Me.Column110.Name = "Column110"
        '
        'Frm_MssqlTOtxt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1160, 677)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "Frm_MssqlTOtxt"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Frm_MssqlTOtxt"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.DataGridView4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        CType(Me.DataGridView5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        CType(Me.DataGridView6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        CType(Me.DataGridView7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column27 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents DataGridView3 As System.Windows.Forms.DataGridView
    Friend WithEvents Column28 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column29 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column30 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column31 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column32 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column33 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column34 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column35 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column36 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column37 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column38 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column39 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column40 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column41 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column111 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents DataGridView4 As System.Windows.Forms.DataGridView
    Friend WithEvents Column42 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column43 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column44 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column45 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column46 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column47 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column48 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column49 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column50 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column51 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column52 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column53 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column54 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column55 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column56 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column57 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column58 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column59 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column60 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column112 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents DataGridView5 As System.Windows.Forms.DataGridView
    Friend WithEvents Column61 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column62 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column63 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column64 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column65 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column66 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column67 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column68 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column69 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column70 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column71 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column72 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column73 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column74 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column75 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column76 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column77 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column78 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column79 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column80 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents DataGridView6 As System.Windows.Forms.DataGridView
    Friend WithEvents Column81 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column82 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column83 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column84 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column85 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column86 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column87 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column88 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column89 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column90 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column91 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column92 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column93 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column94 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column95 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column96 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column97 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column98 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column99 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column100 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column101 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column102 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column103 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents DataGridView7 As System.Windows.Forms.DataGridView
    Friend WithEvents Column104 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column105 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column106 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column107 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column108 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column109 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column110 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
