''' <summary>
''' Keeps one shared interaction object and one shared pass-through translation, created when the
''' class's shared members are first used. UnloadBasicInteraction disposes the interaction and
''' clears both fields, after which both properties return Nothing, and nothing here recreates them.
''' </summary>
Friend Class BasicInteractionProvider
    Private Shared s_BasicInteraction As ZENLELIX.NSL.Interaction = New ZENLELIX.NSL.Interaction()
    Private Shared s_BasicTranslation As PassThroughTranslation = New PassThroughTranslation()

    Public Sub New()
    End Sub

    Public Shared ReadOnly Property BasicInteraction As ZENLELIX.NSL.Interaction
        Get
            Return s_BasicInteraction
        End Get
    End Property

    Public Shared ReadOnly Property BasicTranslation As PassThroughTranslation
        Get
            Return s_BasicTranslation
        End Get
    End Property

    Public Shared Sub UnloadBasicInteraction()
        ' The Nothing check makes a repeated unload call skip Dispose instead of calling it on
        ' Nothing.
        If s_BasicInteraction IsNot Nothing Then
            s_BasicInteraction.Dispose()
            s_BasicInteraction = Nothing
        End If
        s_BasicTranslation = Nothing
    End Sub

    Public Class PassThroughTranslation
        Implements ZENLELIX.NSL.UI.ITranslation

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Returns the source text unchanged and ignores the context, so text passes through
        ''' exactly as written.
        ''' </summary>
        Private Function ITranslation_GetTranslation(sourceText As String, context As String) As String Implements ZENLELIX.NSL.UI.ITranslation.GetTranslation
            Return sourceText
        End Function
    End Class
End Class
