' Stand-in for the GallaTor UI core (not served by any registry here): user messages as message boxes,
' with a settable Handler so tests can see messages and answer questions without a modal box.
Imports System.Globalization

Namespace GallaTor.UI.Core
    Public Enum UserMessageKind
        Information
        Warning
        Critical
        Question
    End Enum

    Public Enum MessageQuestionType
        YesNo
        Warning
        RevertQuestion
    End Enum

    Public Enum UserMessageResponse
        Yes
        No
    End Enum

    Public NotInheritable Class UserMessage
        Private Sub New()
        End Sub

        ''' <summary>When set, called instead of showing a box (kind, title, formatted text); its answer is returned for questions.</summary>
        Public Shared Property Handler As Func(Of UserMessageKind, String, String, UserMessageResponse)

        Public Shared Sub MessageInformation(title As String, text As String, ParamArray args As Object())
            Show(UserMessageKind.Information, title, FormatText(text, args), MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Sub

        Public Shared Sub MessageWarning(title As String, text As String, ParamArray args As Object())
            Show(UserMessageKind.Warning, title, FormatText(text, args), MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Sub

        Public Shared Sub MessageCritical(title As String, text As String, ParamArray args As Object())
            Show(UserMessageKind.Critical, title, FormatText(text, args), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Sub

        Public Shared Function MessageQuestion(type As MessageQuestionType, title As String, text As String) As UserMessageResponse
            Dim icon = If(type = MessageQuestionType.Warning, MessageBoxIcon.Warning, MessageBoxIcon.Question)
            Return Show(UserMessageKind.Question, title, text, MessageBoxButtons.YesNo, icon)
        End Function

        Private Shared Function FormatText(text As String, args As Object()) As String
            If args Is Nothing OrElse args.Length = 0 Then Return text
            Return String.Format(CultureInfo.CurrentCulture, text, args)
        End Function

        Private Shared Function Show(kind As UserMessageKind, title As String, text As String, buttons As MessageBoxButtons, icon As MessageBoxIcon) As UserMessageResponse
            If Handler IsNot Nothing Then Return Handler(kind, title, text)
            Dim r = MessageBox.Show(text, title, buttons, icon)
            Return If(r = DialogResult.Yes OrElse r = DialogResult.OK, UserMessageResponse.Yes, UserMessageResponse.No)
        End Function
    End Class
End Namespace
