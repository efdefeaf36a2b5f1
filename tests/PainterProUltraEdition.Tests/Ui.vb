Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' The tests drive the image window as a user does: menu items, the mouse on the canvas, and the
' dialogs answered through their own boxes and buttons once shown.
Module Ui
    Private Sub Raise(target As Control, name As String, e As EventArgs)
        target.GetType.GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, {e})
    End Sub

    ''' <summary>Clicks a control at a point, as a user's mouse does.</summary>
    Sub Click(target As Control, x As Integer, y As Integer)
        Raise(target, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, x, y, 0))
        Raise(target, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, x, y, 0))
        Raise(target, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, x, y, 0))
    End Sub

    ''' <summary>Answers each dialog shown, in turn: a file dialog with a path, an input box with its text, a message box with a button.</summary>
    Sub Answer(ParamArray replies As String())
        Dim queue As New Queue(Of String)(replies)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each box As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible).ToArray
                                       If box.GetType.Name = "PRILANEXInputBoxText" Then
                                           box.Controls.Find("InsertTextHere", True)(0).Text = queue.Dequeue()
                                           CType(box.Controls.Find("OK_Button", True)(0), Button).PerformClick()
                                       ElseIf box.GetType.Name = "MessageBoxForm" Then
                                           Dim reply As String = queue.Dequeue()
                                           AllControls(box).OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = reply).PerformClick()
                                       ElseIf box.GetType.Name = "DialogForm" AndAlso (box.Text = "Open" OrElse box.Text = "Save As") Then
                                           Dim controls As List(Of Control) = AllControls(box)
                                           controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = queue.Dequeue()
                                           controls.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "Open" OrElse b.Text.Replace("&", "") = "Save").PerformClick()
                                       Else
                                           Continue For
                                       End If
                                       If queue.Count = 0 Then timer.Stop()
                                       Exit For
                                   Next
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>
    ''' Shows the program's main window as the program starts it with no arguments, on a fresh
    ''' registry key of its own.
    ''' </summary>
    Sub ShowMainWindow(main As Form)
        If main.Visible Then Exit Sub
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\Rennerex's Business\Elements Office Ultra\Painter Pro Ultra Edition", False)
        Dim program As Object = Painter_Pro_Ultra_Edition.My.MyProject.Application
        program.GetType.GetProperty("InternalCommandLine", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(program, New List(Of String)().AsReadOnly)
        main.Show()
    End Sub

    Function AllControls(parent As Control) As List(Of Control)
        Dim found As New List(Of Control)
        For Each child As Control In parent.Controls
            found.Add(child)
            found.AddRange(AllControls(child))
        Next
        Return found
    End Function

    Function NewPicture(width As Integer, height As Integer, colour As Color, Optional extension As String = ".png") As String
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "painterpro" & Guid.NewGuid.ToString("N") & extension)
        Using picture As New Bitmap(width, height)
            Using g As Graphics = Graphics.FromImage(picture)
                g.Clear(colour)
                g.FillRectangle(Brushes.Yellow, 0, 0, width \ 2, height \ 2)
            End Using
            picture.Save(file, Imaging.ImageFormat.Png)
        End Using
        Return file
    End Function
End Module
