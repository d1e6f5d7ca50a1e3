' Builds a fixed-width text table of folder names and balances in a rich text box, and prints that
' text on one page. Callers set Records and then call Generate. Generate must run before printing,
' because the print handler draws whatever text the box currently holds. Each record's sName and
' balance fields are cut or padded to fixed widths so the columns line up in Courier New.
Option Strict On
Option Explicit On
Option Infer Off

Public Class frmBalancePrint
  Private m_DAO As DataAccess
  Private m_lRecords As List(Of DataAccessObject.Record)

  Public Property DAO As DataAccess
    Get
      Return m_DAO
    End Get
    Set(value As DataAccess)
      m_DAO = value
    End Set
  End Property

  Public Property Records As List(Of DataAccessObject.Record)
    Get
      Return m_lRecords
    End Get
    Set(value As List(Of DataAccessObject.Record))
      m_lRecords = value
    End Set
  End Property

  Public Sub Generate()
    rtbBalance.Clear()
    rtbBalance.Font = New Drawing.Font("Courier New", 10)
    Dim sText As New System.Text.StringBuilder
    sText.Append("         Folder          -    Balance " & vbCrLf)
    sText.Append("---------------------------------------------" & vbCrLf)

    ' m_lRecords must be set before Generate runs; a Nothing list throws here.
    For Each rec As DataAccessObject.Record In m_lRecords
      ' Example: name "Groceries" (9 chars) gains 16 trailing spaces to reach 25. The formatted
      ' balance is padded to 15, so each row is 43 characters.
      sText.Append(sPad(rec.getFieldAsString("sName"), 25) & " - " & sPad(FormatAmount(rec.getFieldAsString("balance")), 15) & vbCrLf)
    Next

    rtbBalance.Text = sText.ToString
    ' The header line is 38 characters. Selecting 37 from index 1 covers it through "Balance", so
    ' the header row turns bold.
    rtbBalance.Select(1, 37)
    rtbBalance.SelectionFont = New Drawing.Font("Courier New", 10, FontStyle.Bold)
    ' Clears the selection so no text is left highlighted.
    rtbBalance.Select(0, 0)
  End Sub

  Private Sub cmdPrint_Click(sender As Object, e As EventArgs) Handles cmdPrint.Click
    If PrintDialog1.ShowDialog = DialogResult.OK Then
      PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
      PrintDocument1.Print()
    End If
  End Sub

  Private Sub PrintDocument1_PrintPage(sender As Object, e As Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
    Using drawFont As New Drawing.Font("Courier New", 10, FontStyle.Regular, GraphicsUnit.Point)
      ' Draws the plain text only, so the bold header is not carried over.
      e.Graphics.DrawString(rtbBalance.Text, drawFont, Brushes.Black, 0, 0)
    End Using
    e.HasMorePages = False
  End Sub

  Private Function sPad(sStringToPad As String, iLength As Short) As String
    ' Turns Nothing into an empty string so the Length check below has a string to work on.
    If String.IsNullOrEmpty(sStringToPad) Then sStringToPad = ""
    ' Example: a 28-character name is cut to its first 25.
    If sStringToPad.Length > iLength Then
      Return sStringToPad.Substring(0, iLength)
    Else
      Return sStringToPad.PadRight(iLength)
    End If
  End Function

  Private Function FormatAmount(sAmount As String) As String
    Try
      ' Uses the current culture's currency format. Text that is not numeric throws, giving an
      ' empty string that sPad then widens to 15 spaces.
      Return FormatCurrency(sAmount)
    Catch ex As Exception
      Return ""
    End Try
  End Function

  Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
    Me.Close()
  End Sub
End Class
