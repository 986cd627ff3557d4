' Tracks a 1-based current step within a step count and drives both a number-bar display and three
' navigation buttons. Step changes come from button clicks or from setting CurrentStep, and each
' change is reported through StateChanged with its trigger. Every change goes through
' UpdateProgressBar, which pushes the values to the number bar and recomputes the buttons' enabled
' state. It also decides whether Next appears as Finish. The stored enable flags are only
' requests, because on step 1 Back and Cancel are forced off.
Namespace WizardCtrl.Controls
Public Class CWizardProgessBar
    Private Const INITIAL_NO_OF_STEPS As Integer = 3

    Private m_NoOfSteps As Integer = INITIAL_NO_OF_STEPS
    Private m_CurrentStep As Integer = 1
    Private m_isFirstStep As Boolean = True
    ''' <summary>
    ''' These flags record what the caller asked for. The actual button state is derived from them
    ''' in UpdateProgressBar.
    ''' </summary>
    Private m_BackBtnEnabled As Boolean = False
    Private m_NextBtnEnabled As Boolean = True
    Private m_CancelBtnEnabled As Boolean = False

    Public Sub New()
        InitializeComponent()
        MyInitialize()
    End Sub

    Private Sub MyInitialize()
        Me.BackColor = Color.Transparent
        UpdateProgressBar()
    End Sub

    ''' <summary>
    ''' Runs after every change so the number bar and buttons never lag behind m_CurrentStep and
    ''' m_NoOfSteps.
    ''' </summary>
    Private Sub UpdateProgressBar()
        CJaldetoNumberBar1.Steps = m_NoOfSteps
        CJaldetoNumberBar1.State = m_CurrentStep

        If (m_CurrentStep = 1) Then
            m_isFirstStep = True
        Else
            m_isFirstStep = False
        End If

        ' On step 1, Back and Cancel are disabled whatever their flags say. The flags are kept, so
        ' they take effect again once the step moves past 1.
        If m_isFirstStep = True Then
            btn_Back.Enabled = False
            btn_Next.Enabled = m_NextBtnEnabled
            btn_Cancel.Enabled = False
        Else
            btn_Back.Enabled = m_BackBtnEnabled
            btn_Next.Enabled = m_NextBtnEnabled
            btn_Cancel.Enabled = m_CancelBtnEnabled
        End If
        ' On the last step Next turns into Finish. With 3 steps, step 3 shows Finish and steps 1
        ' and 2 show Next.
        If (m_CurrentStep = m_NoOfSteps) Then
            btn_Next.ButtonType = CWizardButton.eButtonType.ebtFinish
        Else
            btn_Next.ButtonType = CWizardButton.eButtonType.ebtNext
        End If

    End Sub
    Public Property BackButtonEnabled() As Boolean
        Get
            Return m_BackBtnEnabled
        End Get
        Set(ByVal Value As Boolean)
            m_BackBtnEnabled = Value
            UpdateProgressBar()
        End Set
    End Property
    Public Property NextButtonEnabled() As Boolean
        Get
            Return m_NextBtnEnabled
        End Get
        Set(ByVal Value As Boolean)
            m_NextBtnEnabled = Value
            UpdateProgressBar()
        End Set
    End Property
    Public Property CancelButtonEnabled() As Boolean
        Get
            Return m_CancelBtnEnabled
        End Get
        Set(ByVal Value As Boolean)
            m_CancelBtnEnabled = Value
            UpdateProgressBar()
        End Set
    End Property

    Public Property CurrentStep() As Integer
        Get
            Return m_CurrentStep
        End Get
        Set(ByVal Value As Integer)
            ' Only 1 to NoOfSteps is accepted. Assigning the current value again neither refreshes
            ' the display nor raises an event.
            If ((Value > 0) And (Value <= m_NoOfSteps)) Then
                If (m_CurrentStep <> Value) Then
                    m_CurrentStep = Value
                    UpdateProgressBar()
                    ' Raised after the refresh, so handlers see the updated buttons.
                    RaiseEvent StateChanged(Me, New WizardProgressBarEventArg(StateChangeTrigger.UserDefined, m_CurrentStep))
                End If
            Else
                Throw New ArgumentException("Invalid Value!")
            End If
        End Set
    End Property

    Public Property NoOfSteps() As Integer
        Get
            Return m_NoOfSteps
        End Get
        Set(ByVal Value As Integer)
            ' Accepts 2 or more. A value of 1 or less throws.
            If (Value > 1) Then
                m_NoOfSteps = Value
                UpdateProgressBar()
            Else
                Throw New ArgumentException("Invalid value! Value must be larger than 0.")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Carries what caused a step change and the step reached after it.
    ''' </summary>
    Public Class WizardProgressBarEventArg
        Inherits EventArgs

        Private m_Trigger As StateChangeTrigger
        Private m_NewState As Integer

        Public Sub New(ByVal a_Trigger As StateChangeTrigger, ByVal a_NewState As Integer)
            m_Trigger = a_Trigger
            m_NewState = a_NewState
        End Sub

        Public ReadOnly Property Trigger() As StateChangeTrigger
            Get
                Return m_Trigger
            End Get
        End Property
        Public ReadOnly Property NewState() As Integer
            Get
                Return m_NewState
            End Get
        End Property

    End Class

    ''' <summary>
    ''' UserDefined marks a change made by setting CurrentStep rather than by a button.
    ''' </summary>
    Public Enum StateChangeTrigger
        BackButton
        NextButton
        CancelButton
        UserDefined
    End Enum
    Public Event StateChanged(ByVal sender As Object, ByVal e As WizardProgressBarEventArg)

    ''' <summary>
    ''' One handler serves all three buttons and tells them apart by sender. Back on step 1 changes
    ''' nothing and raises no event. Next on the last step wraps to 1, so 3 of 3 becomes 1. Cancel
    ''' always returns to step 1.
    ''' </summary>
    Private Sub btn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click, btn_Back.Click, btn_Next.Click
        If sender Is btn_Back Then
            If m_CurrentStep > 1 Then
                m_CurrentStep -= 1
                RaiseEvent StateChanged(Me, New WizardProgressBarEventArg(StateChangeTrigger.BackButton, m_CurrentStep))
            End If
        ElseIf sender Is btn_Next Then
            If m_CurrentStep < m_NoOfSteps Then
                m_CurrentStep += 1
            Else
                m_CurrentStep = 1
            End If
            ' The event fires before UpdateProgressBar below, so handlers run while the buttons
            ' and number bar still show the previous step.
            RaiseEvent StateChanged(Me, New WizardProgressBarEventArg(StateChangeTrigger.NextButton, m_CurrentStep))
        ElseIf sender Is btn_Cancel Then
            m_CurrentStep = 1
            RaiseEvent StateChanged(Me, New WizardProgressBarEventArg(StateChangeTrigger.CancelButton, m_CurrentStep))
        End If

        ' Refreshes the display after any of the three clicks, including a Back click on step 1
        ' that changed nothing.
        UpdateProgressBar()
    End Sub
End Class
End Namespace
