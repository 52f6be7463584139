Namespace Global.Pribevel

    ' =============================================================================================================
    '   SLOTS
    ' =============================================================================================================

    ''' <summary>
    ''' The output slots that other programs read: SlotsCount Single values, slot n at byte n * 4, in a
    ''' memory mapped file in the system's temp folder that any program on the machine can open.
    ''' </summary>
    Friend Module Slots

        Friend Const SlotsCount As Int32 = 1000
        Friend ReadOnly SlotsFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "Pribevel_Slots.bin")

        Private View As IO.MemoryMappedFiles.MemoryMappedViewAccessor

        ''' <summary>
        ''' A slot outside 0 to SlotsCount - 1 writes nothing and throws nothing: it runs every 5 ms
        ''' inside the form's Invoke.
        ''' </summary>
        Friend Sub WriteSlot(ByVal Slot As Int32, ByVal Value As Single)
            If Slot < 0 OrElse Slot >= SlotsCount Then Exit Sub
            If View Is Nothing Then
                View = IO.MemoryMappedFiles.MemoryMappedFile.CreateFromFile(SlotsFile, IO.FileMode.OpenOrCreate, Nothing, SlotsCount * 4).CreateViewAccessor()
            End If
            View.Write(Slot * 4, Value)
        End Sub

    End Module

End Namespace
