<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Wizard
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.CWizardProgessBar1 = New CommonCtrls.WizardCtrl.Controls.CWizardProgessBar
        Me.pnl_ProgressBar = New System.Windows.Forms.Panel
        Me.lbl_Caption = New System.Windows.Forms.Label
        Me.pnl_ApplicationArea = New System.Windows.Forms.Panel
        Me.pnl_ProgressBar.SuspendLayout()
        Me.SuspendLayout()
        '
        'CWizardProgessBar1
        '
        Me.CWizardProgessBar1.BackButtonEnabled = False
        Me.CWizardProgessBar1.BackColor = System.Drawing.Color.Transparent
        Me.CWizardProgessBar1.CancelButtonEnabled = False
        Me.CWizardProgessBar1.CurrentStep = 1
        Me.CWizardProgessBar1.Location = New System.Drawing.Point(125, 0)
        Me.CWizardProgessBar1.Name = "CWizardProgessBar1"
        Me.CWizardProgessBar1.NextButtonEnabled = True
        Me.CWizardProgessBar1.NoOfSteps = 3
        Me.CWizardProgessBar1.Size = New System.Drawing.Size(382, 50)
        Me.CWizardProgessBar1.TabIndex = 0
        '
        'pnl_ProgressBar
        '
        Me.pnl_ProgressBar.Controls.Add(Me.CWizardProgessBar1)
        Me.pnl_ProgressBar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnl_ProgressBar.Location = New System.Drawing.Point(0, 330)
        Me.pnl_ProgressBar.Name = "pnl_ProgressBar"
        Me.pnl_ProgressBar.Size = New System.Drawing.Size(624, 50)
        Me.pnl_ProgressBar.TabIndex = 1
        '
        'lbl_Caption
        '
        Me.lbl_Caption.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbl_Caption.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Caption.Location = New System.Drawing.Point(0, 0)
        Me.lbl_Caption.Name = "lbl_Caption"
        Me.lbl_Caption.Size = New System.Drawing.Size(624, 23)
        Me.lbl_Caption.TabIndex = 2
        Me.lbl_Caption.Text = "lbl_Caption"
        Me.lbl_Caption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnl_ApplicationArea
        '
        Me.pnl_ApplicationArea.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_ApplicationArea.Location = New System.Drawing.Point(0, 23)
        Me.pnl_ApplicationArea.Name = "pnl_ApplicationArea"
        Me.pnl_ApplicationArea.Size = New System.Drawing.Size(624, 307)
        Me.pnl_ApplicationArea.TabIndex = 3
        '
        'Wizard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.pnl_ApplicationArea)
        Me.Controls.Add(Me.lbl_Caption)
        Me.Controls.Add(Me.pnl_ProgressBar)
        Me.Name = "Wizard"
        Me.Size = New System.Drawing.Size(624, 380)
        Me.pnl_ProgressBar.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CWizardProgessBar1 As CommonCtrls.WizardCtrl.Controls.CWizardProgessBar
    Friend WithEvents pnl_ProgressBar As System.Windows.Forms.Panel
    Friend WithEvents lbl_Caption As System.Windows.Forms.Label
    Friend WithEvents pnl_ApplicationArea As System.Windows.Forms.Panel

End Class
