''' <summary>
''' Shows one page control at a time in an application area, above a step progress bar that carries
''' Back, Next and Cancel buttons. The step count, the current step and the button-enable flags all
''' live in the embedded progress bar, and the properties here pass them straight through. The
''' progress bar's StateChanged event is raised again unchanged, so callers can react to a step
''' change and show the next page through SetApplicationArea. Each resize re-centres the progress
''' bar horizontally.
''' </summary>
Public Class Wizard
    Private m_CurrentCtrl As UserControl
    Public Sub New()
        InitializeComponent()
        MyInitialize()
    End Sub

    Private Sub MyInitialize()

    End Sub

    ''' <summary>
    ''' Centres within the wider of the visible width and AutoScrollMinSize, so the bar stays
    ''' centred in the scrollable area when the control is narrower. For example, width 400, minimum
    ''' 600 and bar 200 give x = 200. CInt rounds halves to even, so (401 - 200) / 2 = 100.5 becomes
    ''' 100. Y is left unchanged.
    ''' </summary>
    Private Sub CenterProgressBar()
        Dim xCenter As Integer
        Dim ptNewLocation As Point

        Dim xValue As Integer

        If (Me.Size.Width < Me.AutoScrollMinSize.Width) Then
            xValue = Me.AutoScrollMinSize.Width
        Else
            xValue = Me.Size.Width
        End If
        xCenter = CInt((xValue - CWizardProgessBar1.Size.Width) / 2)
        ptNewLocation = New Point(xCenter, CWizardProgessBar1.Location.Y)
        CWizardProgessBar1.Location = ptNewLocation
    End Sub
    ''' <summary>
    ''' Clearing first keeps exactly one page in the panel. Clear only removes the previous page, so
    ''' that control is not disposed here. Dock is set after Add so the page fills the panel.
    ''' </summary>
    Public Sub SetApplicationArea(ByVal a_Ctrl As UserControl)

        pnl_ApplicationArea.Controls.Clear()
        m_CurrentCtrl = a_Ctrl
        pnl_ApplicationArea.Controls.Add(m_CurrentCtrl)
        m_CurrentCtrl.Dock = DockStyle.Fill
    End Sub
    Public Property Caption() As String
        Get
            Return lbl_Caption.Text
        End Get
        Set(ByVal Value As String)
            lbl_Caption.Text = Value
        End Set
    End Property
    Public Property CaptionBackcolor() As Color
        Get
            Return lbl_Caption.BackColor
        End Get
        Set(ByVal Value As Color)
            lbl_Caption.BackColor = Value
        End Set
    End Property

    ''' <summary>
    ''' Both the panel and the bar get the colour so they appear as one strip. The getter reads only
    ''' the panel.
    ''' </summary>
    Public Property ProgressBarBackcolor() As Color
        Get
            Return pnl_ProgressBar.BackColor
        End Get
        Set(ByVal Value As Color)
            pnl_ProgressBar.BackColor = Value
            CWizardProgessBar1.BackColor = Value
        End Set
    End Property
    ''' <summary>
    ''' Values below 2 are rejected by the progress bar with an ArgumentException.
    ''' </summary>
    Public Property AmountOfSteps() As Integer
        Get
            Return CWizardProgessBar1.NoOfSteps
        End Get
        Set(ByVal Value As Integer)
            CWizardProgessBar1.NoOfSteps = Value
        End Set
    End Property
    ''' <summary>
    ''' Setting a different step within range raises StateChanged with the UserDefined trigger.
    ''' Setting the same step raises nothing.
    ''' </summary>
    Public Property CurrentStep() As Integer
        Get
            Return CWizardProgessBar1.CurrentStep
        End Get
        Set(ByVal Value As Integer)
            CWizardProgessBar1.CurrentStep = Value
        End Set
    End Property

    ''' <summary>
    ''' Stays Nothing until SetApplicationArea has been called.
    ''' </summary>
    Public ReadOnly Property CurrentCtrl() As UserControl
        Get
            Return m_CurrentCtrl
        End Get
    End Property
    Public Property NextButtonEnabled() As Boolean
        Get
            Return CWizardProgessBar1.NextButtonEnabled
        End Get
        Set(ByVal Value As Boolean)
            CWizardProgessBar1.NextButtonEnabled = Value
        End Set
    End Property
    Public Property BackButtonEnabled() As Boolean
        Get
            Return CWizardProgessBar1.BackButtonEnabled
        End Get
        Set(ByVal Value As Boolean)
            CWizardProgessBar1.BackButtonEnabled = Value
        End Set
    End Property
    Public Property CancelButtonEnabled() As Boolean
        Get
            Return CWizardProgessBar1.CancelButtonEnabled
        End Get
        Set(ByVal Value As Boolean)
            CWizardProgessBar1.CancelButtonEnabled = Value
        End Set
    End Property
    Public Event StateChanged(ByVal sender As Object, ByVal e As WizardCtrl.Controls.CWizardProgessBar.WizardProgressBarEventArg)

    Private Sub Wizard_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        CenterProgressBar()
    End Sub


    ''' <summary>
    ''' The sender passed on is the progress bar, not this control.
    ''' </summary>
    Private Sub CWizardProgessBar1_StateChanged(ByVal sender As Object, ByVal e As WizardCtrl.Controls.CWizardProgessBar.WizardProgressBarEventArg) Handles CWizardProgessBar1.StateChanged
        RaiseEvent StateChanged(sender, e)
    End Sub
End Class
