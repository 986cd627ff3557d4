''' <summary>
''' The host's part: a form with a three-step Wizard that prints each step change and shows the
''' page of the new step.
''' </summary>
Module WizardExample
    Private WithEvents m_Wizard As New Wizard()
    Private m_Pages(2) As UserControl

    Sub Main()
        Dim frm As New Form()
        frm.ClientSize = New Size(624, 380)
        For i As Integer = 0 To 2
            Dim lbl As New Label()
            lbl.Text = "Page " & (i + 1)
            m_Pages(i) = New UserControl()
            m_Pages(i).Controls.Add(lbl)
        Next
        m_Wizard.Dock = DockStyle.Fill
        m_Wizard.AmountOfSteps = 3
        m_Wizard.BackButtonEnabled = True
        m_Wizard.CancelButtonEnabled = True
        m_Wizard.Caption = "Step 1 of 3"
        m_Wizard.SetApplicationArea(m_Pages(0))
        frm.Controls.Add(m_Wizard)
        Application.Run(frm)
    End Sub

    Private Sub m_Wizard_StateChanged(ByVal sender As Object, ByVal e As WizardCtrl.Controls.CWizardProgessBar.WizardProgressBarEventArg) Handles m_Wizard.StateChanged
        Console.WriteLine(e.Trigger.ToString() & " " & e.NewState)
        m_Wizard.Caption = "Step " & e.NewState & " of 3"
        m_Wizard.SetApplicationArea(m_Pages(e.NewState - 1))
    End Sub
End Module
