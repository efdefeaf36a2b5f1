''' <summary>
''' A collapsible menu entry: a large button on top and, in the lower split panel, a hosted control
''' that shows only while the entry is selected. To select an entry, the menu's current entry is
''' collapsed to 61 pixels and this one expands to fill the remaining height. Because the entry
''' listens to the linked menu's Resize event, LinkedPopupMenu must be set before the entry is shown
''' or clicked.
''' </summary>
Friend Class EVLEDEXPopUpMenuItem
#Region "Scope"
    Inherits UserControl
#End Region

#Region "Properties"
    Property AspectRatioOnButtons As Double
        Get
            Return EvledexSleekLargeButton1.AspectRatioMultiplier
        End Get
        Set(ByVal value As Double)
            EvledexSleekLargeButton1.AspectRatioMultiplier = value
        End Set
    End Property

    Public WithEvents LinkedPopupMenu As EVLEDEXPopUpMenu
#End Region

#Region "Procedures"
    Friend Sub PerformClicks()

        If Not LinkedPopupMenu.lSelectedItem Is Me Then
            ' When nothing is selected yet, the call on Nothing throws and the exception is
            ' ignored.
            Try
                LinkedPopupMenu.lSelectedItem.RenderUseless()
            Catch ex As Exception

            End Try
            Me.SplitContainer1.Panel2Collapsed = False
            ' With a 300-pixel panel holding four entries, the height is 300 - 3 - 3*61 = 114.
            Me.Height = LinkedPopupMenu.ContainerPanel.Height - 3 - ((LinkedPopupMenu.ContainerPanel.Controls.Count - 1) * 61)
            ' Sets the field, not lSelectedItem, so no SelectedItemIsChanged event is raised,
            ' unlike the click handler below.
            LinkedPopupMenu.mSelectedItem = Me

        End If

    End Sub


    Private Sub EvledexSleekLargeButton1_Button_Click() Handles EvledexSleekLargeButton1.Button_Click
        If Not LinkedPopupMenu.lSelectedItem Is Me Then
            Try
                LinkedPopupMenu.lSelectedItem.RenderUseless()
            Catch ex As Exception

            End Try
            Me.SplitContainer1.Panel2Collapsed = False
            Me.Height = LinkedPopupMenu.ContainerPanel.Height - 3 - ((LinkedPopupMenu.ContainerPanel.Controls.Count - 1) * 61)
            LinkedPopupMenu.lSelectedItem = Me

        End If

    End Sub
    Sub RenderUseless()
        Me.SplitContainer1.Panel2Collapsed = True
        Me.Height = 61
    End Sub

    Private Sub EVLEDEXPopUpMenu_Resize() Handles LinkedPopupMenu.Resize
        Me.Width = LinkedPopupMenu.ContainerPanel.Width

        If LinkedPopupMenu.lSelectedItem Is Me Then
            Me.Height = LinkedPopupMenu.ContainerPanel.Height - 3 - ((LinkedPopupMenu.ContainerPanel.Controls.Count - 1) * 61)
        End If

    End Sub

    Private Sub EVLEDEXPopUpMenuItem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub


#End Region

End Class
