''' <summary>
''' Shows progress on a label as "step\count message"; setting SetCount redraws it with no message,
''' and each SetStatus first advances the step counter, then shows its text.
''' </summary>
Public Class frmAutoCompleteRun

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Private m_iCount As Integer
    Private m_CurrentStep As Integer

    Public WriteOnly Property SetStatus() As String
        Set(ByVal Value As String)
            m_CurrentStep += 1
            SetStep(Value)
        End Set
    End Property

    Public WriteOnly Property SetCount() As Integer
        Set(ByVal Value As Integer)
            m_iCount = Value
            SetStep("")
        End Set
    End Property

    Private Sub SetStep(ByVal sStep As String)
        ' For example, after SetCount 5 and two SetStatus calls, the second with "Copying", the
        ' label reads "2\5 Copying".
        labStep.Text = m_CurrentStep.ToString & "\" & m_iCount.ToString & " " & _
                        sStep
    End Sub
End Class
