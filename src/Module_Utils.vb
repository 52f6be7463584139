' =============================================================================================================
'   SETTINGS AND WINDOW
' =============================================================================================================

Friend Module Module_Utils

    ''' <summary>
    ''' Form1 turns this off while it loads and closes, so its handlers do not save or move then.
    ''' </summary>
    Friend EventsAreEnabled As Boolean

    ''' <summary>
    ''' The settings file: one Name=Value a line, in the program's folder.
    ''' </summary>
    Friend Function INI_FileName() As String
        Return IO.Path.Combine(Application.StartupPath, "PriteRel.ini")
    End Function

    Private Function ParamBoxes() As MyTextBox()
        With Form1
            Return New MyTextBox() {.txt_FirstKeySlot, .txt_ArrowUpSlot, .txt_ArrowDownSlot, .txt_ArrowLeftSlot, .txt_ArrowRightSlot, .txt_Velocity, .txt_Octave}
        End With
    End Function

    Friend Sub Save_INI()
        Dim Lines As New List(Of String)
        For Each box As MyTextBox In ParamBoxes()
            Lines.Add(box.Name & "=" & box.NumericValue.ToString(Globalization.CultureInfo.InvariantCulture))
        Next
        Lines.Add("Left=" & Form1.Left)
        Lines.Add("Top=" & Form1.Top)
        IO.File.WriteAllLines(INI_FileName, Lines)
    End Sub

    ''' <summary>
    ''' Reads the boxes and the window's position back. With no file the designer's values stay, and a
    ''' line that can't be read is skipped.
    ''' </summary>
    Friend Sub Load_INI()
        If Not IO.File.Exists(INI_FileName) Then Exit Sub
        Dim Boxes() As MyTextBox = ParamBoxes()
        For Each Line As String In IO.File.ReadAllLines(INI_FileName)
            Dim Parts() As String = Line.Split("="c)
            Dim Value As Single
            If Parts.Length <> 2 OrElse Not Single.TryParse(Parts(1), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, Value) Then Continue For
            Select Case Parts(0)
                Case "Left" : Form1.Left = CInt(Value)
                Case "Top" : Form1.Top = CInt(Value)
                Case Else
                    For Each box As MyTextBox In Boxes
                        If box.Name = Parts(0) Then box.NumericValue = Value
                    Next
            End Select
        Next
        LimitFormPosition(Form1)
    End Sub

    ''' <summary>
    ''' The assembly's title and version, followed by Text.
    ''' </summary>
    Friend Function AppTitleAndVersion(ByVal Text As String) As String
        Dim Info As New ApplicationServices.AssemblyInfo(GetType(Module_Utils).Assembly)
        Return Info.Title & " " & Info.Version.ToString(3) & Text
    End Function

    ''' <summary>
    ''' Moves a form that lies partly outside the screen's working area back inside it.
    ''' </summary>
    Friend Sub LimitFormPosition(ByVal f As Form)
        Dim Area As Rectangle = Screen.GetWorkingArea(f)
        Dim x As Int32 = Math.Max(Area.Left, Math.Min(f.Left, Area.Right - f.Width))
        Dim y As Int32 = Math.Max(Area.Top, Math.Min(f.Top, Area.Bottom - f.Height))
        If x <> f.Left OrElse y <> f.Top Then f.Location = New Point(x, y)
    End Sub

End Module
