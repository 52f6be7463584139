Namespace Global.Pribevel

    ' =============================================================================================================
    '   KEYBOARD
    ' =============================================================================================================

    ''' <summary>
    ''' Tells which keys are held down, learnt from the program's own key messages: a message filter
    ''' sees every key message of the program, whichever control has the focus.
    ''' </summary>
    Friend Module Keyboard

        Friend Const WM_KEYDOWN As Int32 = &H100
        Friend Const WM_KEYUP As Int32 = &H101
        Friend Const WM_SYSKEYDOWN As Int32 = &H104
        Friend Const WM_SYSKEYUP As Int32 = &H105

        Private ReadOnly KeysDown(255) As Boolean
        Private Filter As KeyMessageFilter

        ''' <summary>
        ''' Whether key k is held down now. The first call registers the message filter.
        ''' </summary>
        Friend Function Key(ByVal k As Keys) As Boolean
            If Filter Is Nothing Then
                Filter = New KeyMessageFilter
                Application.AddMessageFilter(Filter)
            End If
            Return KeysDown(k And &HFF)
        End Function

        Private Class KeyMessageFilter
            Implements IMessageFilter

            Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
                Select Case m.Msg
                    Case WM_KEYDOWN, WM_SYSKEYDOWN
                        KeysDown(m.WParam.ToInt32 And &HFF) = True
                    Case WM_KEYUP, WM_SYSKEYUP
                        KeysDown(m.WParam.ToInt32 And &HFF) = False
                End Select
                ' The message goes on to its control as before.
                Return False
            End Function
        End Class

    End Module

End Namespace
