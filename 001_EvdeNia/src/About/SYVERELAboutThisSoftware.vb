' Shows an about dialog for the business class library, returns the same about text on its own,
' and displays a tabbed web browser code snippet that the user can choose to copy to the
' clipboard.
Option Explicit On
Option Strict On

Namespace About

    ''' <summary>
    ''' *** The class SYVERELAboutThisSoftware *** 
    ''' </summary>
    Public Class SYVERELAboutThisSoftware

        Public Sub GetInformationAboutBBCL()
            ' This instance serves only to supply its Icon to the dialog, and it is disposed once
            ' the dialog call returns.
            Dim bbAbout As New PRILANEXAbout()
            Dim bblogo As Icon = bbAbout.Icon

            ' The about text passed here is the same resource string that ReturnAboutDetails
            ' returns.
            SYVERELDisplays.BBAboutDialog("About Rennerex's Business Class Library", Color.White, Color.FromArgb(255, 51, 51, 51), "Copyright Rennerex's Business 2010 - 2012", "2.0", bblogo, CStr(30), True, "", My.Resources.About, False)
            bbAbout.Dispose()

        End Sub


        Public Function ReturnAboutDetails() As String
            Return My.Resources.About
        End Function


        Public Sub TabbedWebBrowserCode()
            Dim TabbyWebBrowserCode As String
            TabbyWebBrowserCode = "MyTestForm.EvledexBelretecWebBrowser1.RegisterAsBrowser = True" & vbCrLf & _
                                  "ppDisp = f.EvledexBelretecWebBrowser1.WebApplication"

            ' The clipboard is written only when the user answers Yes, and only the snippet is
            ' copied, not the surrounding explanation.
            If MsgBox("The code below is used to create a tabbed web browser. You would place this code in the NewWindow3 event. " & vbCrLf & vbCrLf & _
                   TabbyWebBrowserCode & vbCrLf & vbCrLf & "Would you like to copy the code for creating a tabbed web browser on to your clipboard?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                System.Windows.Forms.Clipboard.SetText(TabbyWebBrowserCode)
            End If

        End Sub


    End Class
End Namespace
