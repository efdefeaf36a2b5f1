' Shows stock quotes for two exchanges as coloured labels on a tool strip. UpdateStocks reads
' ticker symbols from current-user registry values and downloads one CSV quote file per exchange
' into the all-users application data folder. ShowStockInformation later parses those files into
' labels, and the files are the only link between the two steps. When automatic refresh is on, a
' timer runs both steps in turn. At load only the download happens, so labels appear after a tick
' or an explicit ShowStockInformation call.
Imports System.IO

Public Class EVLEDEXStocksBar
    Property ForeColourStocksUp As Color = Color.Green
    Property ForeColourStocksDown As Color = Color.Red
    Property UseCustomRender As Boolean = False
    Property AddSeperator As Boolean = False

    ''' <summary>
    ''' The image is passed straight through to the tool strip and stored there, not in this
    ''' control.
    ''' </summary>
    Public Property BackgroundImage As Image
        Set(value As Image)
            MainToolStrip.BackgroundImage = value

        End Set
        Get
            Return MainToolStrip.BackgroundImage
        End Get
    End Property

    ''' <summary>
    ''' The timer's Enabled flag is the only storage, so turning this on starts the timer at once,
    ''' and Load reads it to decide on the first download.
    ''' </summary>
    Property RefreshStocksAutomatically As Boolean
        Set(value As Boolean)
            RefreshStocksAutomaticallyTimer.Enabled = value
        End Set
        Get
            Return RefreshStocksAutomaticallyTimer.Enabled
        End Get
    End Property

    Property RefreshInterval As Integer
        Set(value As Integer)
            ' The interval is in milliseconds and is never set below fifteen seconds: setting 5000
            ' stores 15000, while 60000 is kept as given.
            If value < 15000 Then
                value = 15000
            End If
            RefreshStocksAutomaticallyTimer.Interval = value
        End Set
        Get
            Return RefreshStocksAutomaticallyTimer.Interval
        End Get
    End Property

    ''' <summary>
    ''' Every strip item, the separator included, answers a click by showing its tooltip text.
    ''' </summary>
    Private Sub StockStatusStrip_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles MainToolStrip.ItemClicked
        MsgBox(e.ClickedItem.ToolTipText, MsgBoxStyle.Information, "Stock Exchange")
    End Sub
    ''' <summary>
    ''' Downloads first and then rebuilds the labels, so each tick shows the files just written.
    ''' </summary>
    Private Sub refreshStocksAutomaticallyTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshStocksAutomaticallyTimer.Tick
        UpdateStocks()
        ShowStockInformation()
    End Sub
    ''' <summary>
    ''' US symbols are fetched before UK ones, and each update catches its own errors, so a failure
    ''' in one still lets the other run.
    ''' </summary>
    Public Sub UpdateStocks()
        UpdateUSStocks()
        UpdateUKStocks()
    End Sub
    Private Sub UpdateUKStocks()
        Try

            Dim Iterations As String = Nothing
            Dim RegActor As New SYVERELRegistryActions

            ' The list box is never shown; it serves only as a sorted collection, so symbols go
            ' into the query in alphabetical order.
            Dim FavCom As New ListBox
            Dim valueNames As List(Of String) = RegActor.GetValueNames(SYVERELRegistryActions.RegistryType.CurrentUser, "Software\Rennerex's Business\Elements Office Ultra\Cobweb Internet Browser")
            For Each key As String In valueNames
                ' Only value names starting with this prefix, in any letter case, count as UK
                ' entries; the value data, not the name, is the symbol.
                If LCase(key).StartsWith("ftsecompany") Then
                    FavCom.Items.Add(SYVERELRegistryActions.RegistryRead(SYVERELRegistryActions.RegistryType.CurrentUser, "Software\Rennerex's Business\Elements Office Ultra\Cobweb Internet Browser", key))
                    FavCom.Sorted = True
                End If
            Next

            For i As Integer = 0 To FavCom.Items.Count - 1
                Dim BaseURL As String = FavCom.Items.Item(i).ToString
                ' Comparing a string to Nothing is also true for an empty string, so the first
                ' symbol is added without a plus sign: symbols A, B and C give A+B+C.
                If Iterations = Nothing Then
                    Iterations = Iterations & BaseURL
                Else


                    Iterations = Iterations & "+" & BaseURL

                End If

            Next

            ' With no matching registry values the download is skipped, and the previous quotes
            ' file stays in place.
            If Iterations = Nothing Then
                Exit Sub
            Else


                Dim stockURL As String = "http://download.finance.yahoo.com/d/quotes.csv?s=" & Iterations & "&f=sl1d1t1c1ohgvn&e=.csv"
                SYVERELCommunication.SaveFileFromURL(stockURL, My.Computer.FileSystem.SpecialDirectories.AllUsersApplicationData & "\FTSEquotes.txt", 0)
            End If

        Catch ex As Exception

        End Try
    End Sub
    Private Sub UpdateUSStocks()
        Try

            Dim Iterations As String = Nothing
            Dim RegActor As New SYVERELRegistryActions

            Dim FavCom As New ListBox
            Dim valueNames As List(Of String) = RegActor.GetValueNames(SYVERELRegistryActions.RegistryType.CurrentUser, "Software\Rennerex's Business\Elements Office Ultra\Cobweb Internet Browser")
            For Each key As String In valueNames
                ' This follows the same scheme as the UK update but uses its own prefix, query
                ' fields and output file, which is why the US labels read different columns.
                If LCase(key).StartsWith("nysecompany") Then
                    FavCom.Items.Add(SYVERELRegistryActions.RegistryRead(SYVERELRegistryActions.RegistryType.CurrentUser, "Software\Rennerex's Business\Elements Office Ultra\Cobweb Internet Browser", key))
                    FavCom.Sorted = True
                End If
            Next

            For i As Integer = 0 To FavCom.Items.Count - 1
                Dim BaseURL As String = FavCom.Items.Item(i).ToString
                If Iterations = Nothing Then
                    Iterations = Iterations & BaseURL
                Else


                    Iterations = Iterations & "+" & BaseURL

                End If

            Next

            If Iterations = Nothing Then
                Exit Sub
            Else


                Dim stockURL As String = "http://quote.yahoo.com/d/quotes.csv?s=" & Iterations & "&f=sl1d1t1c1hgvbap2n.csv"
                SYVERELCommunication.SaveFileFromURL(stockURL, My.Computer.FileSystem.SpecialDirectories.AllUsersApplicationData & "\NYSEquotes.txt", 0)
            End If

        Catch ex As Exception

        End Try
    End Sub
    Public Sub ShowStockInformation()
        ' The strip is rebuilt from scratch on each call, so labels from earlier calls never pile
        ' up.
        MainToolStrip.Items.Clear()
        If AddSeperator Then
            MainToolStrip.Items.Add(ToolStripSeparator1)
        End If
        ' Each file is parsed in its own Try, so a missing or malformed UK file still lets the US
        ' labels be added; UK labels come first on the strip.
        Try
            Dim NYSEStockRead As String = My.Computer.FileSystem.ReadAllText(My.Computer.FileSystem.SpecialDirectories.AllUsersApplicationData & "\FTSEquotes.txt")
            Dim StockLineCount As Integer
            Dim sr As New StringReader(NYSEStockRead)
            StockLineCount = 0
            Dim LineValue As String = ""
            Do
                LineValue = sr.ReadLine()
                If LineValue IsNot Nothing Then
                    ' A line with fewer than five fields throws here or below, which ends the loop
                    ' for that file but keeps the labels already added.
                    Dim NYSEStocks() As String = Split(LineValue, ",", , CompareMethod.Binary)

                    Dim NYSEStockPiece As New ToolStripStatusLabel
                    ' The price is divided by ten and shown with four decimals, so a field of
                    ' 1234.5 becomes 123.4500; Val yields 0 for a non-numeric field.
                    NYSEStockPiece.Text = NYSEStocks(0) & " " & "£" & Format(Val(NYSEStocks(1)) / 10, "0.0000")
                    ' The leading sign of the fifth field picks the colour; any other value keeps
                    ' the control's own fore colour.
                    If NYSEStocks(4).StartsWith("-") Then
                        NYSEStockPiece.ForeColor = ForeColourStocksDown
                    ElseIf NYSEStocks(4).StartsWith("+") Then
                        NYSEStockPiece.ForeColor = ForeColourStocksUp
                    Else
                        NYSEStockPiece.ForeColor = Me.ForeColor
                    End If
                    ' The tooltip takes the last two fields, counted from the end of the line
                    ' rather than from the start.
                    NYSEStockPiece.ToolTipText = ("Financial Times Stock Exchange (FTSE): " & NYSEStocks(NYSEStocks.Count - 2) & " " & NYSEStocks(NYSEStocks.Count - 1))

                    MainToolStrip.Items.Add(NYSEStockPiece)

                End If


            Loop Until LineValue Is Nothing
            sr.Close()
        Catch ex As Exception

        End Try
        Try

            Dim NYSEStockRead As String = My.Computer.FileSystem.ReadAllText(My.Computer.FileSystem.SpecialDirectories.AllUsersApplicationData & "\NYSEquotes.txt")
            Dim StockLineCount As Integer
            Dim sr As New StringReader(NYSEStockRead)
            Dim LineValue As String = ""
            StockLineCount = 0


            Do
                LineValue = sr.ReadLine()
                If LineValue IsNot Nothing Then
                    Dim NYSEStocks() As String = Split(LineValue, ",", , CompareMethod.Binary)

                    Dim NYSEStockPiece As New ToolStripStatusLabel
                    ' US prices are shown as read, without any scaling.
                    NYSEStockPiece.Text = NYSEStocks(0) & " " & "$" & Format(Val(NYSEStocks(1)), "0.0000")
                    If NYSEStocks(4).StartsWith("-") Then
                        NYSEStockPiece.ForeColor = ForeColourStocksDown
                    ElseIf NYSEStocks(4).StartsWith("+") Then
                        NYSEStockPiece.ForeColor = ForeColourStocksUp
                    Else
                        NYSEStockPiece.ForeColor = Me.ForeColor
                    End If
                    ' Here the fifth-from-last and last fields go into the tooltip, which fits the
                    ' longer US field list.
                    NYSEStockPiece.ToolTipText = ("New York Stock Exchange (NYSE): " & NYSEStocks(NYSEStocks.Count - 5) & " " & NYSEStocks(NYSEStocks.Count - 1))
                    MainToolStrip.Items.Add(NYSEStockPiece)

                End If


            Loop Until LineValue Is Nothing
            sr.Close()
        Catch ex As Exception

        End Try

    End Sub


    Private Sub SYVERELStocksBar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only the download runs at load; labels are not built until a timer tick or a call to
        ' ShowStockInformation.
        If RefreshStocksAutomatically = True Then
            UpdateStocks()
        End If
        ' The renderer is applied only here at load, so changing UseCustomRender afterwards has no
        ' effect.
        If UseCustomRender Then
            Dim MyRenderer As New SYVERELObseleteToolBarFunctions.ToolbarRendererCustomised
            MyRenderer.GiveBackground = True
            MyRenderer.GiveForeColor = True
            MainToolStrip.Renderer = MyRenderer
        End If
    End Sub


End Class
