' The balance card, printed on the stand-in printer (CUPS with cups-pdf, see README).
Public Class BalanceCardTests

    Private Shared Function PdfText(ByVal sPdf As String) As String
        ' pdftotext writes to standard output because of the "-" argument. -layout keeps the
        ' column spacing that the later regex depends on.
        Dim p As Process = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & sPdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' The output is read to the end before waiting for exit, so a full pipe cannot stall the
        ' child process.
        Dim sText As String = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Return sText
    End Function

    <Fact>
    Public Sub BalanceCardListsTheFoldersAndPrints()
        Dim main As frmMain = AccountFolderTests.StartWithFolders("Food", "Rent")
        Dim sCard As String = ""
        Dim sPdfDir As String = IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
        IO.Directory.CreateDirectory(sPdfDir)
        ' The start time is used to tell this test's PDF apart from older files in the folder.
        Dim started As DateTime = DateTime.Now
        Using a = Answer(Sub(f)
                             Dim c As frmBalancePrint = CType(f, frmBalancePrint)
                             sCard = c.rtbBalance.Text
                             Click(c, "cmdPrint_Click")
                             Click(c, "cmdCancel_Click")
                         End Sub, Reply(DialogResult.OK))
            Click(main, "tsbPrintFolderCard_Click")
        End Using
        ' Folder names are padded to a fixed column before the dash and amount.
        Assert.Contains("Food                      - $100.00", sCard)
        Assert.Contains("Rent                      - ", sCard)

        Dim sPdf As String = Nothing
        ' Polls every half second for up to 60 seconds. The one-second allowance covers file
        ' timestamps that are coarser than DateTime.Now.
        While sPdf Is Nothing AndAlso DateTime.Now < started.AddSeconds(60)
            Threading.Thread.Sleep(500)
            sPdf = IO.Directory.GetFiles(sPdfDir, "*.pdf").Where(Function(s) IO.File.GetLastWriteTime(s) >= started.AddSeconds(-1)).FirstOrDefault()
        End While
        Assert.NotNull(sPdf)
        ' Gives the printer time to finish writing the file after it first appears.
        Threading.Thread.Sleep(1000)
        Assert.Matches("Food +- \$100\.00", PdfText(sPdf))
        main.Close()
    End Sub

End Class
