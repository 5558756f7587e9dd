Namespace GalbeTia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fLicenseMsg
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.frm = New System.Windows.Forms.GroupBox
        Me.cmdOK = New System.Windows.Forms.Button
        Me.frmLicense = New System.Windows.Forms.GroupBox
        Me.chkBox = New System.Windows.Forms.CheckBox
        Me.lblX1 = New System.Windows.Forms.Label
        Me.lblX0 = New System.Windows.Forms.Label
        Me.lblX2 = New System.Windows.Forms.Label
        Me.frm.SuspendLayout()
        Me.frmLicense.SuspendLayout()
        Me.SuspendLayout()
        '
        'frm
        '
        Me.frm.BackColor = System.Drawing.SystemColors.Control
        Me.frm.Controls.Add(Me.cmdOK)
        Me.frm.Controls.Add(Me.frmLicense)
        Me.frm.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frm.Location = New System.Drawing.Point(10, 6)
        Me.frm.Name = "frm"
        Me.frm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frm.Size = New System.Drawing.Size(359, 166)
        Me.frm.TabIndex = 2
        Me.frm.TabStop = False
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(150, 135)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(66, 22)
        Me.cmdOK.TabIndex = 4
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'frmLicense
        '
        Me.frmLicense.BackColor = System.Drawing.SystemColors.Control
        Me.frmLicense.Controls.Add(Me.chkBox)
        Me.frmLicense.Controls.Add(Me.lblX1)
        Me.frmLicense.Controls.Add(Me.lblX0)
        Me.frmLicense.Controls.Add(Me.lblX2)
        Me.frmLicense.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmLicense.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmLicense.Location = New System.Drawing.Point(10, 6)
        Me.frmLicense.Name = "frmLicense"
        Me.frmLicense.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmLicense.Size = New System.Drawing.Size(336, 112)
        Me.frmLicense.TabIndex = 2
        Me.frmLicense.TabStop = False
        Me.frmLicense.Text = "WARNING"
        '
        'chkBox
        '
        Me.chkBox.AutoSize = True
        Me.chkBox.BackColor = System.Drawing.SystemColors.Control
        Me.chkBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBox.Location = New System.Drawing.Point(20, 88)
        Me.chkBox.Name = "chkBox"
        Me.chkBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkBox.Size = New System.Drawing.Size(182, 17)
        Me.chkBox.TabIndex = 2
        Me.chkBox.Text = " Do not show this message again"
        Me.chkBox.UseVisualStyleBackColor = False
        '
        'lblX1
        '
        Me.lblX1.AutoSize = True
        Me.lblX1.BackColor = System.Drawing.SystemColors.Control
        Me.lblX1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblX1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblX1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblX1.Location = New System.Drawing.Point(17, 40)
        Me.lblX1.Name = "lblX1"
        Me.lblX1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblX1.Size = New System.Drawing.Size(230, 13)
        Me.lblX1.TabIndex = 1
        Me.lblX1.Text = "license@vendor.example to renew your license."
        '
        'lblX0
        '
        Me.lblX0.AutoSize = True
        Me.lblX0.BackColor = System.Drawing.SystemColors.Control
        Me.lblX0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblX0.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblX0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblX0.Location = New System.Drawing.Point(17, 20)
        Me.lblX0.Name = "lblX0"
        Me.lblX0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblX0.Size = New System.Drawing.Size(168, 13)
        Me.lblX0.TabIndex = 0
        Me.lblX0.Text = "Your License will expire in n days. "
        '
        'lblX2
        '
        Me.lblX2.AutoSize = True
        Me.lblX2.BackColor = System.Drawing.SystemColors.Control
        Me.lblX2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblX2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblX2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblX2.Location = New System.Drawing.Point(17, 85)
        Me.lblX2.Name = "lblX2"
        Me.lblX2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblX2.Size = New System.Drawing.Size(277, 13)
        Me.lblX2.TabIndex = 4
        Me.lblX2.Text = "or contact your IT Manager to request a Network license."
        '
        'fLicenseMsg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(377, 179)
        Me.Controls.Add(Me.frm)
        Me.Name = "fLicenseMsg"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "License Expiration"
        Me.frm.ResumeLayout(False)
        Me.frmLicense.ResumeLayout(False)
        Me.frmLicense.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents frm As System.Windows.Forms.GroupBox
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents frmLicense As System.Windows.Forms.GroupBox
    Friend WithEvents chkBox As System.Windows.Forms.CheckBox
    Friend WithEvents lblX1 As System.Windows.Forms.Label
    Friend WithEvents lblX0 As System.Windows.Forms.Label
    Friend WithEvents lblX2 As System.Windows.Forms.Label
End Class
End Namespace
