''' <summary>
''' Shows the credits text (BBCreditsDialog).
''' </summary>
Friend Class PRILANEXCredits
End Class
