Namespace WizardCtrl.Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CWizardProgessBar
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
        Me.CJaldetoNumberBar1 = New CommonCtrls.WizardCtrl.Controls.CJaldetoNumberBar
        Me.btn_Cancel = New CommonCtrls.WizardCtrl.Controls.CWizardButton
        Me.btn_Next = New CommonCtrls.WizardCtrl.Controls.CWizardButton
        Me.btn_Back = New CommonCtrls.WizardCtrl.Controls.CWizardButton
        Me.SuspendLayout()
        '
        'CJaldetoNumberBar1
        '
        Me.CJaldetoNumberBar1.BackColor = System.Drawing.Color.Transparent
        Me.CJaldetoNumberBar1.Location = New System.Drawing.Point(83, 0)
        Me.CJaldetoNumberBar1.Name = "CJaldetoNumberBar1"
        Me.CJaldetoNumberBar1.Size = New System.Drawing.Size(143, 35)
        Me.CJaldetoNumberBar1.State = 0
        Me.CJaldetoNumberBar1.Steps = 3
        Me.CJaldetoNumberBar1.TabIndex = 8
        '
        'btn_Cancel
        '
        Me.btn_Cancel.BackColor = System.Drawing.Color.Transparent
        Me.btn_Cancel.ButtonType = CommonCtrls.WizardCtrl.Controls.CWizardButton.eButtonType.ebtCancel
        Me.btn_Cancel.Location = New System.Drawing.Point(299, 0)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(73, 35)
        Me.btn_Cancel.TabIndex = 7
        '
        'btn_Next
        '
        Me.btn_Next.BackColor = System.Drawing.Color.Transparent
        Me.btn_Next.ButtonType = CommonCtrls.WizardCtrl.Controls.CWizardButton.eButtonType.ebtNext
        Me.btn_Next.Location = New System.Drawing.Point(226, 0)
        Me.btn_Next.Name = "btn_Next"
        Me.btn_Next.Size = New System.Drawing.Size(73, 35)
        Me.btn_Next.TabIndex = 6
        '
        'btn_Back
        '
        Me.btn_Back.BackColor = System.Drawing.Color.Transparent
        Me.btn_Back.ButtonType = CommonCtrls.WizardCtrl.Controls.CWizardButton.eButtonType.ebtBack
        Me.btn_Back.Location = New System.Drawing.Point(10, 0)
        Me.btn_Back.Name = "btn_Back"
        Me.btn_Back.Size = New System.Drawing.Size(73, 35)
        Me.btn_Back.TabIndex = 5
        '
        'CWizardProgessBar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.CJaldetoNumberBar1)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.btn_Next)
        Me.Controls.Add(Me.btn_Back)
        Me.Name = "CWizardProgessBar"
        Me.Size = New System.Drawing.Size(382, 50)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn_Back As CommonCtrls.WizardCtrl.Controls.CWizardButton
    Friend WithEvents btn_Next As CommonCtrls.WizardCtrl.Controls.CWizardButton
    Friend WithEvents btn_Cancel As CommonCtrls.WizardCtrl.Controls.CWizardButton
    Friend WithEvents CJaldetoNumberBar1 As CommonCtrls.WizardCtrl.Controls.CJaldetoNumberBar

End Class
End Namespace
