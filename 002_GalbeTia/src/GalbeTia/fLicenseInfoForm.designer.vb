Namespace GalbeTia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fLicenseInfoForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fLicenseInfoForm))
        Me.frm_0 = New System.Windows.Forms.GroupBox()
        Me.cmdPrint = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblCopyright = New System.Windows.Forms.Label()
        Me.frm_1 = New System.Windows.Forms.GroupBox()
        Me.lblDays = New System.Windows.Forms.Label()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.lblFeature = New System.Windows.Forms.Label()
        Me.lbl_1 = New System.Windows.Forms.Label()
        Me.lbl_0 = New System.Windows.Forms.Label()
        Me.lbl_2 = New System.Windows.Forms.Label()
        Me.lblType = New System.Windows.Forms.Label()
        Me.lbl_8 = New System.Windows.Forms.Label()
        Me.frm_3 = New System.Windows.Forms.GroupBox()
        Me.lblServer = New System.Windows.Forms.Label()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.lbl_6 = New System.Windows.Forms.Label()
        Me.lbl_7 = New System.Windows.Forms.Label()
        Me.frm_2 = New System.Windows.Forms.GroupBox()
        Me.lblCode = New System.Windows.Forms.Label()
        Me.lbl_5 = New System.Windows.Forms.Label()
        Me.lblSelector = New System.Windows.Forms.Label()
        Me.lblCriteria = New System.Windows.Forms.Label()
        Me.lbl_3 = New System.Windows.Forms.Label()
        Me.lbl_4 = New System.Windows.Forms.Label()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.frm_0.SuspendLayout()
        Me.frm_1.SuspendLayout()
        Me.frm_3.SuspendLayout()
        Me.frm_2.SuspendLayout()
        Me.SuspendLayout()
        '
        'frm_0
        '
        Me.frm_0.BackColor = System.Drawing.Color.White
        Me.frm_0.Controls.Add(Me.cmdPrint)
        Me.frm_0.Controls.Add(Me.Label1)
        Me.frm_0.Controls.Add(Me.lblCopyright)
        Me.frm_0.Controls.Add(Me.frm_1)
        Me.frm_0.Controls.Add(Me.frm_3)
        Me.frm_0.Controls.Add(Me.frm_2)
        Me.frm_0.Controls.Add(Me.cmdOK)
        Me.frm_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frm_0.ForeColor = System.Drawing.Color.Black
        Me.frm_0.Location = New System.Drawing.Point(18, 18)
        Me.frm_0.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.frm_0.Name = "frm_0"
        Me.frm_0.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.frm_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frm_0.Size = New System.Drawing.Size(465, 574)
        Me.frm_0.TabIndex = 2
        Me.frm_0.TabStop = False
        '
        'cmdPrint
        '
        Me.cmdPrint.BackColor = System.Drawing.Color.White
        Me.cmdPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint.ForeColor = System.Drawing.Color.Black
        Me.cmdPrint.Location = New System.Drawing.Point(266, 517)
        Me.cmdPrint.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPrint.Size = New System.Drawing.Size(99, 34)
        Me.cmdPrint.TabIndex = 0
        Me.cmdPrint.Text = "Print"
        Me.cmdPrint.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Location = New System.Drawing.Point(45, 477)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(370, 26)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "www.vendor.example"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblCopyright
        '
        Me.lblCopyright.AutoSize = True
        Me.lblCopyright.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblCopyright.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCopyright.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCopyright.ForeColor = System.Drawing.Color.Gray
        Me.lblCopyright.Location = New System.Drawing.Point(45, 452)
        Me.lblCopyright.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCopyright.Name = "lblCopyright"
        Me.lblCopyright.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCopyright.Size = New System.Drawing.Size(384, 20)
        Me.lblCopyright.TabIndex = 4
        Me.lblCopyright.Text = "Copyright(c) 2020 Example Software Company "
        '
        'frm_1
        '
        Me.frm_1.BackColor = System.Drawing.Color.White
        Me.frm_1.Controls.Add(Me.lblDays)
        Me.frm_1.Controls.Add(Me.lblVersion)
        Me.frm_1.Controls.Add(Me.lblFeature)
        Me.frm_1.Controls.Add(Me.lbl_1)
        Me.frm_1.Controls.Add(Me.lbl_0)
        Me.frm_1.Controls.Add(Me.lbl_2)
        Me.frm_1.Controls.Add(Me.lblType)
        Me.frm_1.Controls.Add(Me.lbl_8)
        Me.frm_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frm_1.ForeColor = System.Drawing.Color.Black
        Me.frm_1.Location = New System.Drawing.Point(21, 22)
        Me.frm_1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.frm_1.Name = "frm_1"
        Me.frm_1.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.frm_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frm_1.Size = New System.Drawing.Size(423, 145)
        Me.frm_1.TabIndex = 1
        Me.frm_1.TabStop = False
        Me.frm_1.Text = "License"
        '
        'lblDays
        '
        Me.lblDays.BackColor = System.Drawing.Color.White
        Me.lblDays.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDays.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDays.ForeColor = System.Drawing.Color.Black
        Me.lblDays.Location = New System.Drawing.Point(339, 102)
        Me.lblDays.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDays.Name = "lblDays"
        Me.lblDays.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDays.Size = New System.Drawing.Size(58, 26)
        Me.lblDays.TabIndex = 7
        Me.lblDays.Text = "lblDays"
        Me.lblDays.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblVersion
        '
        Me.lblVersion.BackColor = System.Drawing.Color.White
        Me.lblVersion.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblVersion.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.ForeColor = System.Drawing.Color.Black
        Me.lblVersion.Location = New System.Drawing.Point(339, 32)
        Me.lblVersion.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVersion.Size = New System.Drawing.Size(64, 26)
        Me.lblVersion.TabIndex = 3
        Me.lblVersion.Text = "lblVersion"
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFeature
        '
        Me.lblFeature.BackColor = System.Drawing.Color.White
        Me.lblFeature.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblFeature.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFeature.ForeColor = System.Drawing.Color.Black
        Me.lblFeature.Location = New System.Drawing.Point(120, 32)
        Me.lblFeature.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFeature.Name = "lblFeature"
        Me.lblFeature.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFeature.Size = New System.Drawing.Size(98, 26)
        Me.lblFeature.TabIndex = 1
        Me.lblFeature.Text = "lblFeature"
        Me.lblFeature.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_1
        '
        Me.lbl_1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_1.ForeColor = System.Drawing.Color.Gray
        Me.lbl_1.Location = New System.Drawing.Point(250, 31)
        Me.lbl_1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_1.Name = "lbl_1"
        Me.lbl_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_1.Size = New System.Drawing.Size(93, 26)
        Me.lbl_1.TabIndex = 2
        Me.lbl_1.Text = "Version"
        Me.lbl_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_0
        '
        Me.lbl_0.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_0.ForeColor = System.Drawing.Color.Gray
        Me.lbl_0.Location = New System.Drawing.Point(30, 34)
        Me.lbl_0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_0.Name = "lbl_0"
        Me.lbl_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_0.Size = New System.Drawing.Size(92, 26)
        Me.lbl_0.TabIndex = 0
        Me.lbl_0.Text = "Feature"
        '
        'lbl_2
        '
        Me.lbl_2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_2.ForeColor = System.Drawing.Color.Gray
        Me.lbl_2.Location = New System.Drawing.Point(30, 102)
        Me.lbl_2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_2.Name = "lbl_2"
        Me.lbl_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_2.Size = New System.Drawing.Size(300, 26)
        Me.lbl_2.TabIndex = 6
        Me.lbl_2.Text = "Number of days left on License"
        '
        'lblType
        '
        Me.lblType.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblType.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblType.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblType.ForeColor = System.Drawing.Color.Gray
        Me.lblType.Location = New System.Drawing.Point(120, 68)
        Me.lblType.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblType.Name = "lblType"
        Me.lblType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblType.Size = New System.Drawing.Size(260, 20)
        Me.lblType.TabIndex = 5
        Me.lblType.Text = "lblType"
        Me.lblType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_8
        '
        Me.lbl_8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_8.ForeColor = System.Drawing.Color.Gray
        Me.lbl_8.Location = New System.Drawing.Point(30, 68)
        Me.lbl_8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_8.Name = "lbl_8"
        Me.lbl_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_8.Size = New System.Drawing.Size(80, 26)
        Me.lbl_8.TabIndex = 4
        Me.lbl_8.Text = "Type"
        '
        'frm_3
        '
        Me.frm_3.BackColor = System.Drawing.Color.White
        Me.frm_3.Controls.Add(Me.lblServer)
        Me.frm_3.Controls.Add(Me.lblTotal)
        Me.frm_3.Controls.Add(Me.lbl_6)
        Me.frm_3.Controls.Add(Me.lbl_7)
        Me.frm_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frm_3.ForeColor = System.Drawing.Color.Black
        Me.frm_3.Location = New System.Drawing.Point(21, 334)
        Me.frm_3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.frm_3.Name = "frm_3"
        Me.frm_3.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.frm_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frm_3.Size = New System.Drawing.Size(423, 105)
        Me.frm_3.TabIndex = 3
        Me.frm_3.TabStop = False
        Me.frm_3.Text = "License Server"
        '
        'lblServer
        '
        Me.lblServer.AutoEllipsis = True
        Me.lblServer.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblServer.ForeColor = System.Drawing.Color.Gray
        Me.lblServer.Location = New System.Drawing.Point(126, 34)
        Me.lblServer.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblServer.Name = "lblServer"
        Me.lblServer.Size = New System.Drawing.Size(280, 26)
        Me.lblServer.TabIndex = 4
        Me.lblServer.Text = "lblServer"
        '
        'lblTotal
        '
        Me.lblTotal.BackColor = System.Drawing.Color.White
        Me.lblTotal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblTotal.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.ForeColor = System.Drawing.Color.Black
        Me.lblTotal.Location = New System.Drawing.Point(339, 68)
        Me.lblTotal.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTotal.Size = New System.Drawing.Size(56, 28)
        Me.lblTotal.TabIndex = 3
        Me.lblTotal.Text = "lblTotal"
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_6
        '
        Me.lbl_6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_6.ForeColor = System.Drawing.Color.Gray
        Me.lbl_6.Location = New System.Drawing.Point(30, 34)
        Me.lbl_6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_6.Name = "lbl_6"
        Me.lbl_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_6.Size = New System.Drawing.Size(82, 26)
        Me.lbl_6.TabIndex = 0
        Me.lbl_6.Text = "Server"
        '
        'lbl_7
        '
        Me.lbl_7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_7.ForeColor = System.Drawing.Color.Gray
        Me.lbl_7.Location = New System.Drawing.Point(30, 68)
        Me.lbl_7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_7.Name = "lbl_7"
        Me.lbl_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_7.Size = New System.Drawing.Size(314, 26)
        Me.lbl_7.TabIndex = 2
        Me.lbl_7.Text = "Total # of Licenses on Server"
        '
        'frm_2
        '
        Me.frm_2.BackColor = System.Drawing.Color.White
        Me.frm_2.Controls.Add(Me.lblCode)
        Me.frm_2.Controls.Add(Me.lbl_5)
        Me.frm_2.Controls.Add(Me.lblSelector)
        Me.frm_2.Controls.Add(Me.lblCriteria)
        Me.frm_2.Controls.Add(Me.lbl_3)
        Me.frm_2.Controls.Add(Me.lbl_4)
        Me.frm_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frm_2.ForeColor = System.Drawing.Color.Black
        Me.frm_2.Location = New System.Drawing.Point(21, 175)
        Me.frm_2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.frm_2.Name = "frm_2"
        Me.frm_2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.frm_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frm_2.Size = New System.Drawing.Size(423, 149)
        Me.frm_2.TabIndex = 2
        Me.frm_2.TabStop = False
        Me.frm_2.Text = "Locking Data "
        '
        'lblCode
        '
        Me.lblCode.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblCode.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCode.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCode.ForeColor = System.Drawing.Color.Black
        Me.lblCode.Location = New System.Drawing.Point(219, 102)
        Me.lblCode.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCode.Name = "lblCode"
        Me.lblCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCode.Size = New System.Drawing.Size(194, 26)
        Me.lblCode.TabIndex = 5
        Me.lblCode.Text = "lblCode"
        Me.lblCode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_5
        '
        Me.lbl_5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_5.ForeColor = System.Drawing.Color.Gray
        Me.lbl_5.Location = New System.Drawing.Point(30, 102)
        Me.lbl_5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_5.Name = "lbl_5"
        Me.lbl_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_5.Size = New System.Drawing.Size(68, 26)
        Me.lbl_5.TabIndex = 4
        Me.lbl_5.Text = "Code"
        '
        'lblSelector
        '
        Me.lblSelector.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblSelector.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSelector.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelector.ForeColor = System.Drawing.Color.Black
        Me.lblSelector.Location = New System.Drawing.Point(219, 68)
        Me.lblSelector.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSelector.Name = "lblSelector"
        Me.lblSelector.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSelector.Size = New System.Drawing.Size(188, 26)
        Me.lblSelector.TabIndex = 3
        Me.lblSelector.Text = "lblSelector"
        Me.lblSelector.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCriteria
        '
        Me.lblCriteria.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblCriteria.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCriteria.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCriteria.ForeColor = System.Drawing.Color.Black
        Me.lblCriteria.Location = New System.Drawing.Point(219, 32)
        Me.lblCriteria.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCriteria.Name = "lblCriteria"
        Me.lblCriteria.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCriteria.Size = New System.Drawing.Size(176, 26)
        Me.lblCriteria.TabIndex = 1
        Me.lblCriteria.Text = "lblCriteria"
        Me.lblCriteria.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_3
        '
        Me.lbl_3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_3.ForeColor = System.Drawing.Color.Gray
        Me.lbl_3.Location = New System.Drawing.Point(30, 34)
        Me.lbl_3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_3.Name = "lbl_3"
        Me.lbl_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_3.Size = New System.Drawing.Size(164, 26)
        Me.lbl_3.TabIndex = 0
        Me.lbl_3.Text = "Locking Criteria"
        '
        'lbl_4
        '
        Me.lbl_4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_4.ForeColor = System.Drawing.Color.Gray
        Me.lbl_4.Location = New System.Drawing.Point(30, 68)
        Me.lbl_4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_4.Name = "lbl_4"
        Me.lbl_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_4.Size = New System.Drawing.Size(129, 26)
        Me.lbl_4.TabIndex = 2
        Me.lbl_4.Text = "Selector"
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.Color.White
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.Color.Black
        Me.cmdOK.Location = New System.Drawing.Point(94, 517)
        Me.cmdOK.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(99, 34)
        Me.cmdOK.TabIndex = 6
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'fLicenseInfoForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(506, 609)
        Me.Controls.Add(Me.frm_0)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fLicenseInfoForm"
        Me.Text = "fLicenseInfoForm"
        Me.frm_0.ResumeLayout(False)
        Me.frm_0.PerformLayout()
        Me.frm_1.ResumeLayout(False)
        Me.frm_3.ResumeLayout(False)
        Me.frm_2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents frm_0 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdPrint As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblCopyright As System.Windows.Forms.Label
    Friend WithEvents frm_1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblDays As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents lblFeature As System.Windows.Forms.Label
    Friend WithEvents lbl_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_0 As System.Windows.Forms.Label
    Friend WithEvents lbl_2 As System.Windows.Forms.Label
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents lbl_8 As System.Windows.Forms.Label
    Friend WithEvents frm_3 As System.Windows.Forms.GroupBox
    Friend WithEvents lblServer As System.Windows.Forms.Label
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents lbl_6 As System.Windows.Forms.Label
    Friend WithEvents lbl_7 As System.Windows.Forms.Label
    Friend WithEvents frm_2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblCode As System.Windows.Forms.Label
    Friend WithEvents lbl_5 As System.Windows.Forms.Label
    Friend WithEvents lblSelector As System.Windows.Forms.Label
    Friend WithEvents lblCriteria As System.Windows.Forms.Label
    Friend WithEvents lbl_3 As System.Windows.Forms.Label
    Friend WithEvents lbl_4 As System.Windows.Forms.Label
    Friend WithEvents cmdOK As System.Windows.Forms.Button
End Class
End Namespace
