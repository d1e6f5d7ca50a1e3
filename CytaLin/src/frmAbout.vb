' An About dialog whose properties write their values straight into labels as they are set.
' sRegWho copies the name into lblWho, and Registered switches lblReg between black "Registered
' To:" wording and a red unregistered notice. The version label is refreshed from the
' application's product version each time the form is activated. Buttons open the license dialog
' or start the product web address.
Option Strict On
Option Explicit On
Option Infer Off

Public Class frmAbout
  Private m_sRegWho As String
  ''' <summary>
  ''' Defaults to False, but lblReg is only changed in the setter, so the label keeps its designer
  ''' text until Registered is assigned.
  ''' </summary>
  Private m_bRegistered As Boolean = False
  Public Property sRegWho As String
    Get
      Return m_sRegWho
    End Get
    Set(value As String)
      m_sRegWho = value
      lblWho.Text = value
    End Set
  End Property

  Public Property Registered As Boolean
    Get
      Return m_bRegistered
    End Get
    Set(Value As Boolean)
      m_bRegistered = Value
      If m_bRegistered Then
        lblReg.ForeColor = Color.Black
        lblReg.Text = "Registered To:"
      Else
        lblReg.ForeColor = Color.Red
        lblReg.Text = "Unregistered Version"
      End If
    End Set
  End Property

  Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
    ' Closing a form shown with ShowDialog only hides it, so the instance and its property values
    ' remain for the next showing.
    Me.Close()
  End Sub

  Private Sub frmAbout_Activated(sender As Object, e As EventArgs) Handles Me.Activated
    ' Runs on every activation, not only the first showing.
    lblVersion.Text = "V." & Application.ProductVersion
  End Sub

  Private Sub cmdViewLicense_Click(sender As Object, e As EventArgs) Handles cmdViewLicense.Click
    dlgViewLicense.ShowDialog()
  End Sub


  Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
    System.Diagnostics.Process.Start("http://www.envelopeapp.example")
  End Sub
End Class
