Namespace WizardCtrl.Controls
''' <summary>
''' Navigation button of the wizard bar; its ButtonType decides the caption it shows.
''' </summary>
Public Class CWizardButton
    Inherits Button

    ''' <summary>
    ''' Until ButtonType is assigned, this holds ebtBack, the enum's zero value, but Text keeps
    ''' whatever the designer gave it.
    ''' </summary>
    Private m_ButtonType As eButtonType

    Public Enum eButtonType
        ebtBack
        ebtNext
        ebtFinish
        ebtCancel
    End Enum

    Public Property ButtonType() As eButtonType
        Get
            Return m_ButtonType
        End Get
        Set(ByVal Value As eButtonType)
            m_ButtonType = Value
            ' The caption is set only here, so each change of type updates the text at once and
            ' nothing else ever rewrites it.
            Select Case m_ButtonType
                Case eButtonType.ebtBack
                    Me.Text = "< Back"
                Case eButtonType.ebtNext
                    Me.Text = "Next >"
                Case eButtonType.ebtFinish
                    Me.Text = "Finish"
                Case eButtonType.ebtCancel
                    Me.Text = "Cancel"
            End Select
        End Set
    End Property
End Class
End Namespace
