''' <summary>
''' Tests that drive a Wizard on a shown form, as a host uses it.
''' </summary>
Public Class WizardTests
    Implements IDisposable

    ''' <summary>
    ''' Every test gets a new instance, so each one starts with a fresh form and wizard and Dispose
    ''' closes them.
    ''' </summary>
    Private m_Form As New Form()
    Private m_Wizard As New Wizard()
    Private m_Events As New List(Of CWizardProgessBar.WizardProgressBarEventArg)

    Public Sub New()
        m_Form.Controls.Add(m_Wizard)
        ' Showing the form creates the child controls and runs their layout, which the size and
        ' position checks depend on.
        m_Form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        m_Form.Dispose()
    End Sub

    Private Sub Wizard_StateChanged(ByVal sender As Object, ByVal e As CWizardProgessBar.WizardProgressBarEventArg)
        m_Events.Add(e)
    End Sub

    ''' <summary>
    ''' Searches all nested children by name and takes the first match; a name that is not found
    ''' makes the index throw.
    ''' </summary>
    Private Function Part(ByVal a_Name As String) As Control
        Return m_Wizard.Controls.Find(a_Name, True)(0)
    End Function

    ''' <summary>
    ''' Besides the single event, checks that CurrentStep already equals the reported state, then
    ''' clears the list so the next check starts empty.
    ''' </summary>
    Private Sub AssertOneEvent(ByVal a_Trigger As CWizardProgessBar.StateChangeTrigger, ByVal a_NewState As Integer)
        Assert.Equal(1, m_Events.Count)
        Assert.Equal(a_Trigger, m_Events(0).Trigger)
        Assert.Equal(a_NewState, m_Events(0).NewState)
        Assert.Equal(a_NewState, m_Wizard.CurrentStep)
        m_Events.Clear()
    End Sub

    <Fact>
    Public Sub SecondPageReplacesFirstAndFillsArea()
        Dim first As New UserControl()
        Dim second As New UserControl()
        Dim area As Control = Part("pnl_ApplicationArea")
        m_Wizard.SetApplicationArea(first)
        m_Wizard.SetApplicationArea(second)
        Assert.Same(second, m_Wizard.CurrentCtrl)
        Assert.Equal(1, area.Controls.Count)
        Assert.Same(second, area.Controls(0))
        ' The shown page is resized to the area's client size, so it fills the panel.
        Assert.Equal(area.ClientSize, second.Size)
    End Sub

    <Fact>
    Public Sub ProgressBarBackcolorColoursBarAndPanel()
        m_Wizard.ProgressBarBackcolor = Color.Gold
        Assert.Equal(Color.Gold, Part("pnl_ProgressBar").BackColor)
        Assert.Equal(Color.Gold, Part("CWizardProgessBar1").BackColor)
    End Sub

    <Fact>
    Public Sub CurrentStepRaisesUserDefinedAndRefusesOutOfRange()
        AddHandler m_Wizard.StateChanged, AddressOf Wizard_StateChanged
        ' The wizard starts at step 1, so 2 is a real change and raises one UserDefined event.
        m_Wizard.CurrentStep = 2
        AssertOneEvent(CWizardProgessBar.StateChangeTrigger.UserDefined, 2)
        ' Setting the current value again raises nothing.
        m_Wizard.CurrentStep = 2
        Assert.Empty(m_Events)
        Assert.Throws(Of ArgumentException)(Sub() m_Wizard.CurrentStep = 0)
        Assert.Throws(Of ArgumentException)(Sub() m_Wizard.CurrentStep = 4)
        ' The refused values 0 and 4 leave the step at 2.
        Assert.Equal(2, m_Wizard.CurrentStep)
        Assert.Throws(Of ArgumentException)(Sub() m_Wizard.AmountOfSteps = 1)
        m_Wizard.AmountOfSteps = 4
        Assert.Equal(4, m_Wizard.AmountOfSteps)
    End Sub

    <Fact>
    Public Sub ButtonsNavigateAndRaiseStateChanged()
        Dim back As Button = Part("btn_Back")
        Dim nextBtn As Button = Part("btn_Next")
        Dim cancel As Button = Part("btn_Cancel")
        m_Wizard.BackButtonEnabled = True
        m_Wizard.CancelButtonEnabled = True
        AddHandler m_Wizard.StateChanged, AddressOf Wizard_StateChanged
        ' At step 1 Back is disabled, so the click changes nothing.
        back.PerformClick()
        Assert.Empty(m_Events)
        nextBtn.PerformClick()
        AssertOneEvent(CWizardProgessBar.StateChangeTrigger.NextButton, 2)
        cancel.PerformClick()
        AssertOneEvent(CWizardProgessBar.StateChangeTrigger.CancelButton, 1)
        ' These clicks go 1 to 2 to 3, and Back then returns to 2.
        nextBtn.PerformClick()
        nextBtn.PerformClick()
        m_Events.Clear()
        back.PerformClick()
        AssertOneEvent(CWizardProgessBar.StateChangeTrigger.BackButton, 2)
        nextBtn.PerformClick()
        m_Events.Clear()
        ' From the last step, Next, now shown as Finish, wraps to step 1 with a NextButton
        ' trigger.
        nextBtn.PerformClick()
        AssertOneEvent(CWizardProgessBar.StateChangeTrigger.NextButton, 1)
    End Sub

    <Fact>
    Public Sub BackAndCancelFollowTheirFlagsOnlyPastStepOne()
        Dim back As Control = Part("btn_Back")
        Dim cancel As Control = Part("btn_Cancel")
        m_Wizard.BackButtonEnabled = True
        m_Wizard.CancelButtonEnabled = True
        ' At step 1 both buttons stay disabled even though their flags are set.
        Assert.False(back.Enabled)
        Assert.False(cancel.Enabled)
        m_Wizard.CurrentStep = 2
        Assert.True(back.Enabled)
        Assert.True(cancel.Enabled)
        m_Wizard.CancelButtonEnabled = False
        Assert.False(cancel.Enabled)
    End Sub

    <Fact>
    Public Sub BarIsCentredInWidthOrInAutoScrollMinSize()
        Dim bar As Control = Part("CWizardProgessBar1")
        m_Wizard.Width = 700
        Assert.Equal(CInt((700 - bar.Width) / 2), bar.Left)
        m_Wizard.AutoScrollMinSize = New Size(800, 0)
        m_Wizard.Width = 600
        ' Once AutoScrollMinSize is wider than the control, the bar is centred in that width, here
        ' 800, and not in the 600 px client.
        Assert.Equal(CInt((800 - bar.Width) / 2), bar.Left)
    End Sub

    <Fact>
    Public Sub NumberBarMarksTheCurrentStep()
        Dim numbers As Control = Part("CJaldetoNumberBar1")
        Dim atStep1 As New Bitmap(numbers.Width, numbers.Height)
        Dim atStep2 As New Bitmap(numbers.Width, numbers.Height)
        numbers.DrawToBitmap(atStep1, numbers.ClientRectangle)
        m_Wizard.CurrentStep = 2
        numbers.DrawToBitmap(atStep2, numbers.ClientRectangle)
        Dim differing As Integer = 0
        ' Only the first third is compared, the cell of step 1 when there are three steps, which
        ' loses its mark when the step moves to 2.
        For x As Integer = 0 To numbers.Width \ 3 - 1
            For y As Integer = 0 To numbers.Height - 1
                If atStep1.GetPixel(x, y) <> atStep2.GetPixel(x, y) Then differing += 1
            Next
        Next
        Assert.True(differing > 0)
    End Sub

    <Fact>
    Public Sub ButtonsShowTheirType()
        Dim nextBtn As Control = Part("btn_Next")
        Assert.Equal("< Back", Part("btn_Back").Text)
        Assert.Equal("Next >", nextBtn.Text)
        Assert.Equal("Cancel", Part("btn_Cancel").Text)
        m_Wizard.CurrentStep = 3
        ' On the last step the Next button's caption becomes Finish.
        Assert.Equal("Finish", nextBtn.Text)
    End Sub
End Class
