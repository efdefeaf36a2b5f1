' Shared by the test projects: the dialogs a job opens are answered as a user answers them, and input reaches a
' control as Windows hands it on.
Module Dialogs
    ''' <summary>Raises a control's or menu item's protected OnX event method, as Windows does for user input.</summary>
    Sub Raise(ByVal target As ComponentModel.Component, ByVal name As String, ByVal e As EventArgs)
        target.GetType.GetMethod(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(target, {e})
    End Sub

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
                                       ElseIf box.GetType.Name = "DialogForm" AndAlso AllControls(box).OfType(Of ComboBox).Any(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown) Then
                                           ' A file dialog: an empty reply cancels it
                                           Dim controls As List(Of Control) = AllControls(box)
                                           Dim reply As String = queue.Dequeue()
                                           controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = reply
                                           controls.OfType(Of Button).First(Function(b) If(reply = "", b.Text.Replace("&", "") = "Cancel", b.Text.Replace("&", "") = "Open" OrElse b.Text.Replace("&", "") = "Save")).PerformClick()
                                       Else
                                           Continue For
                                       End If
                                       If queue.Count = 0 Then timer.Stop()
                                       Exit For
                                   Next
                               End Sub
        timer.Start()
    End Sub

    Function AllControls(parent As Control) As List(Of Control)
        Dim found As New List(Of Control)
        For Each child As Control In parent.Controls
            found.Add(child)
            found.AddRange(AllControls(child))
        Next
        Return found
    End Function
End Module
