' Stand-in for the GallaTor UI core (not served by any registry here): status and progress that a
' document or an export reports to a BaseForm (BaseForm.ConnectBaseFormEvents shows them in its status strip).
Namespace GallaTor.UI.Core
    Public Interface IBaseFormEventsSource
        ''' <summary>Status text with its icon.</summary>
        Event StatusInfo As EventHandler(Of StatusInfoEventArgs)
        ''' <summary>The progress bar starts over with this maximum (Value).</summary>
        Event ProgressInitialize As EventHandler(Of ProgressEventArgs)
        ''' <summary>The progress bar moves to Value.</summary>
        Event ProgressValue As EventHandler(Of ProgressEventArgs)
        ''' <summary>Status text and progress bar are cleared.</summary>
        Event StatusReset As EventHandler
    End Interface

    Public Class StatusInfoEventArgs
        Inherits EventArgs
        Public Sub New(icon As FormIcons, text As String)
            Me.Icon = icon
            Me.Text = text
        End Sub
        Public ReadOnly Property Icon As FormIcons
        Public ReadOnly Property Text As String
    End Class

    Public Class ProgressEventArgs
        Inherits EventArgs
        Public Sub New(value As Integer)
            Me.Value = value
        End Sub
        Public ReadOnly Property Value As Integer
    End Class
End Namespace
