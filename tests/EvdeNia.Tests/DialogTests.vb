Public Class DialogTests

    <Fact>
    Public Sub MessageBoxReturnsTheButtonPressed()
        WhenShown(Of PRILANEXGlassMessageBox)(Sub(box) box.No_Button.PerformClick())
        Assert.Equal(DialogResult.No, SYVERELDisplays.BBMsgBox("Save first?", Color.Black, Color.White, "Question", False, True))
    End Sub

    <Fact>
    Public Sub TextInputBoxReturnsWhatWasTypedOrNothingOnCancel()
        WhenShown(Of PRILANEXInputBoxText)(Sub(box)
                                              box.InsertTextHere.Text = "Ann"
                                              box.OK_Button.PerformClick()
                                          End Sub)
        Assert.Equal("Ann", SYVERELDisplays.BBTextInputBox("Your name?", Color.Black, Color.White))

        WhenShown(Of PRILANEXInputBoxText)(Sub(box) box.Cancel_Button.PerformClick())
        Assert.Null(SYVERELDisplays.BBTextInputBox("Your name?", Color.Black, Color.White))
    End Sub

    <Fact>
    Public Sub ListCreatorReturnsExactlyTheItemsOfTheList()
        Dim initial As New List(Of SYVERELStructures.BBSDualString) From {
            New SYVERELStructures.BBSDualString With {.String1 = "teh", .String2 = "the"},
            New SYVERELStructures.BBSDualString With {.String1 = "adn", .String2 = "and"}}
        WhenShown(Of PRILANEXListBoxDialog)(Sub(box) box.cmdOK.PerformClick())

        Dim result As List(Of SYVERELStructures.BBSDualString) = SYVERELDisplays.BBListCreatorDialog(initial)
        Assert.Equal({"adn=and", "teh=the"}, result.Select(Function(d) d.String1 & "=" & d.String2).OrderBy(Function(s) s).ToArray)
    End Sub

    <Fact>
    Public Sub GradientDialogStartsOnTheModePassedAndReturnsThePick()
        Dim shownChecked As Boolean
        WhenShown(Of PRILANEXGradientMode)(Sub(box)
                                              shownChecked = box.radioHorizontal.Checked
                                              box.OK_Button.PerformClick()
                                          End Sub)
        Assert.Equal(Drawing2D.LinearGradientMode.Horizontal, SYVERELDisplays.BBGradientDialog(Drawing2D.LinearGradientMode.Horizontal))
        Assert.True(shownChecked)

        WhenShown(Of PRILANEXGradientMode)(Sub(box)
                                              box.radioDiag2.Checked = True
                                              box.OK_Button.PerformClick()
                                          End Sub)
        Assert.Equal(Drawing2D.LinearGradientMode.ForwardDiagonal, SYVERELDisplays.BBGradientDialog())
    End Sub
End Class
