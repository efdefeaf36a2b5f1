''' <summary>
''' A settings dialog that edits a linked browser's blocked and exempt lists and keeps
''' per-stock-exchange company names in the current user's registry. On load, each blocked entry is
''' split on "|" into the grid's two columns, and each exempt entry goes into the exceptions list.
''' Company names are stored as registry values named exchange + "Company" + index. Choosing an
''' exchange reloads the names stored for it, and opening the exchange dropdown or pressing OK
''' writes the shown names back. OK then saves the grid and the exceptions as CRLF-separated lines
''' to Blocked.txt and Exempt.txt in the all-users application data folder, and closes the dialog
''' with OK.
''' </summary>
Friend Class PRILANEXBelretecSettings
    Private Blocked As String
    Private Exempt As String


    Public Property LinkedWebBrowser As EVLEDEXBelretecWebBrowser

    Public Property RegistryLocation() As String = "Software\Northwind Works\Elements Office Ultra\Cobweb Internet Browser"
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
    End Sub


    Private Sub PRILANEXBelretecSettings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' These calls run before the loops below, which enumerate the browser's Blocked and Exempt
        ' collections, so LinkedWebBrowser must be set before the form loads.
        LinkedWebBrowser.ReadInBlocked()
        LinkedWebBrowser.ReadInExempt()

        ' i follows the row just added, which assumes the grid starts empty. An entry "a|b" fills
        ' cell 0 with "a" and cell 1 with "b", and any text after a second "|" is not shown.
        Dim i As Integer = 0
        Dim BlockedT() As String
        For Each Blocked As String In LinkedWebBrowser.Blocked

            BlockedT = Split(Blocked, "|")
            lstBlocked.Rows.Add()

            lstBlocked.Rows(i).Cells(0).Value = BlockedT(0)
            lstBlocked.Rows(i).Cells(1).Value = BlockedT(1)
            i += 1
        Next

        For Each Exempt As String In LinkedWebBrowser.Exempt
            lstExceptions.Items.Add(Exempt)
        Next

        ' Selecting the first exchange raises SelectedIndexChanged, which fills the company list
        ' from the registry. The Try covers the case where no companies were found.
        comboSelectSM.SelectedItem = comboSelectSM.Items(0)
        Try
            txtSECompany.SelectedItem = txtSECompany.Items(0)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmdAddException_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddException.Click
        Dim strTemp As String = SYVERELDisplays.BBTextInputBox("Please insert the exception URL or term to be made", Me.ForeColor, BackColor, "Exception", False, False, False, FormStartPosition.CenterScreen, "")
        ' VB string comparison treats "" as equal to Nothing, so both a cancelled and an empty
        ' input add nothing.
        If strTemp = Nothing Then Exit Sub
        lstExceptions.Items.Add(strTemp)

    End Sub

    Private Sub cmdRemoveException_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemoveException.Click
        Try
            ' With nothing selected, SelectedIndex is -1 and RemoveAt throws, which the Catch
            ' reports.
            lstExceptions.Items.RemoveAt(lstExceptions.SelectedIndex)
        Catch ex As Exception
            MsgBox("Cannot remove, nothing is selected.")
        End Try
    End Sub

    Private Sub cmdAddToCompanies_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddToCompanies.Click

        If comboSelectSM.SelectedItem = Nothing Then
            MsgBox("You must select a stock exchange")
            Exit Sub
        End If

        txtSECompany.Items.Add(SYVERELDisplays.BBTextInputBox("Please insert the stock exchange name for the company", Me.ForeColor, BackColor, "Input Box", False, False, False, FormStartPosition.CenterScreen, ""))

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' Indices restart at 0 in list order, so three names under exchange X are written as
        ' XCompany0, XCompany1 and XCompany2.
        Dim CountAdded As Integer = 0
        For Each item As String In txtSECompany.Items

            SYVERELRegistryActions.RegistryWrite(SYVERELRegistryActions.RegistryType.CurrentUser, RegistryLocation, comboSelectSM.SelectedItem.ToString() & "Company" & CountAdded, item)
            CountAdded += 1

        Next

        Dim BlockedOQ As String = Nothing
        Dim Exempt1 As String = Nothing

        For I As Integer = 0 To lstBlocked.RowCount - 1
            ' This skips rows whose first cell is empty, such as the grid's blank new-entry row.
            ' Each kept row is written as "col0|col1", the same format Load splits.
            If lstBlocked.Rows(I).Cells(0).Value = Nothing Then
                Continue For
            End If
            BlockedOQ = BlockedOQ & lstBlocked.Rows(I).Cells(0).Value & "|" & lstBlocked.Rows(I).Cells(1).Value & vbCrLf
        Next

        For I As Integer = 0 To lstExceptions.Items.Count - 1
            Exempt1 = Exempt1 & lstExceptions.Items(I).ToString & vbCrLf
        Next

        'Finally save the values to the files
        My.Computer.FileSystem.WriteAllText(My.Computer.FileSystem.SpecialDirectories.AllUsersApplicationData & "\Blocked.txt", BlockedOQ, False)
        ' The False argument makes both files be overwritten rather than appended to.
        My.Computer.FileSystem.WriteAllText(My.Computer.FileSystem.SpecialDirectories.AllUsersApplicationData & "\Exempt.txt", Exempt1, False)
        ' Setting DialogResult before Close lets the caller read OK.
        DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub txtSECompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSECompany.KeyUp
        If e.KeyCode = Keys.Enter Then
            ' Pressing Enter in the company box runs the same add path as the button.
            cmdAddToCompanies.PerformClick()
        End If
    End Sub

    Private Sub lstBlocked_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles lstBlocked.CellContentClick

    End Sub

    Private Sub comboSelectSM_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboSelectSM.DropDown
        ' The list is saved under the exchange still shown in the combo's text before the user
        ' picks another one, because SelectedIndexChanged clears the list and reloads it.
        Dim CountAdded As Integer = 0
        For Each item As String In txtSECompany.Items

            SYVERELRegistryActions.RegistryWrite(SYVERELRegistryActions.RegistryType.CurrentUser, RegistryLocation, comboSelectSM.Text & "Company" & CountAdded, item)
            CountAdded += 1

        Next
    End Sub

    Private Sub comboSelectSM_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboSelectSM.SelectedIndexChanged
        txtSECompany.Items.Clear()

        Dim objSYVERELRegistryActions As New SYVERELRegistryActions
        For Each strValueName As String In objSYVERELRegistryActions.GetValueNames(SYVERELRegistryActions.RegistryType.CurrentUser, RegistryLocation)
            ' Only values whose names begin with this exchange's name followed by "Company" are
            ' loaded, in the order GetValueNames returns them.
            If strValueName.StartsWith(comboSelectSM.Text & "Company") Then
                txtSECompany.Items.Add(objSYVERELRegistryActions.ReadRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, RegistryLocation, strValueName))
            End If

        Next
        Try
            ' Selecting index 0 throws when the exchange has no stored companies, and that
            ' exception is swallowed.
            txtSECompany.SelectedIndex = 0
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmdRemoveSE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemoveSE.Click

        ' The index is read before removal, because Remove changes SelectedIndex. The registry
        ' value with that index is deleted, and later values keep their names until the list is
        ' written again.
        Dim RemovedIndex As Integer = txtSECompany.SelectedIndex
        txtSECompany.Items.Remove(txtSECompany.SelectedItem)

        Dim objSYVERELRegistryActions As New SYVERELRegistryActions
        objSYVERELRegistryActions.DeleteRegistryValue(SYVERELRegistryActions.RegistryType.CurrentUser, RegistryLocation, comboSelectSM.SelectedItem & "Company" & RemovedIndex)

    End Sub
End Class
