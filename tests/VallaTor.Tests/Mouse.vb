<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module Mouse
    ''' <summary>Presses, drags through the points and releases on a control in the order Windows Forms raises them; one point is a click.</summary>
    Sub Drag(target As Control, button As MouseButtons, ParamArray points As Point())
        Raise(target, "OnMouseDown", New MouseEventArgs(button, 1, points(0).X, points(0).Y, 0))
        For Each p As Point In points.Skip(1)
            Raise(target, "OnMouseMove", New MouseEventArgs(button, 0, p.X, p.Y, 0))
        Next
        Dim last As Point = points(points.Length - 1)
        Raise(target, "OnClick", EventArgs.Empty)
        Raise(target, "OnMouseClick", New MouseEventArgs(button, 1, last.X, last.Y, 0))
        Raise(target, "OnMouseUp", New MouseEventArgs(button, 1, last.X, last.Y, 0))
    End Sub

    ''' <summary>Answers each text input box shown, in turn, with the next reply.</summary>
    Sub AnswerInputBoxes(ParamArray replies As String())
        Dim queue As New Queue(Of String)(replies)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim box As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Visible AndAlso f.GetType.Name = "PRILANEXInputBoxText")
                                   If box Is Nothing Then Exit Sub
                                   Dim text As Control = box.Controls.Find("InsertTextHere", True)(0)
                                   text.Text = queue.Dequeue()
                                   CType(box.Controls.Find("OK_Button", True)(0), Button).PerformClick()
                                   If queue.Count = 0 Then timer.Stop()
                               End Sub
        timer.Start()
    End Sub

    Function NewFolder() As String
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "VallaTorTests" & Guid.NewGuid.ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Return folder
    End Function
End Module
