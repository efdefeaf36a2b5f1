' Hosts a slideshow as slide tab pages in MainMDITabControl, starting with one untitled slide on
' load. File, button and picture box commands act only on the slide in the selected tab.
Imports EvdeNia
Imports System.ComponentModel

<Description("Designed for viewing Slide Away (by Rennerex's Business) slideshows")> _
Public Class EVLEDEXSlideAwayUltraControl

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Public Sub NewFile()
        ' Clearing first leaves the new document with just the one slide AddSlide adds.
        MainMDITabControl.TabPages.Clear()
        AddSlide()
    End Sub

    Public Sub AddSlide()

        Dim ss As New PRILANEXSlideShowSlide
        ss.Text = "[Untitled Slide]"
        MainMDITabControl.TabPages.Add(ss, Nothing, Nothing, Nothing, Nothing, False, Nothing, Nothing, True, 0, Nothing, Nothing)
    End Sub

    Public Sub OpenFile(ByVal Filename As String)
        ' The selected form is taken as a slide, so it must be a PRILANEXSlideShowSlide.
        Dim ss As PRILANEXSlideShowSlide = MainMDITabControl.SelectedForm
        ss.OpenFile(Filename)
    End Sub

    Public Sub SaveFile(ByVal Filename As String)
        Dim ss As PRILANEXSlideShowSlide = MainMDITabControl.SelectedForm

        ss.SaveSlide(Filename)
    End Sub

    Public Sub AddButton()
        Dim ss As PRILANEXSlideShowSlide = MainMDITabControl.SelectedForm
        ss.AddButton()
    End Sub

    Public Sub AddPictureBox()
        Dim ss As PRILANEXSlideShowSlide = MainMDITabControl.SelectedForm
        ss.AddPictureBox()
    End Sub

    Private Sub EVLEDEXSlideAwayUltraControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Loading runs NewFile so later commands have a selected slide.
        NewFile()
    End Sub
End Class
