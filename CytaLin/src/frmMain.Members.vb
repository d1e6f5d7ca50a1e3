' Holds the main form's per-instance fields and its lifetime: the constructor builds the designer
' controls, and Dispose releases the component container before the base form cleans up.
Imports System.Environment
Imports log4net
Imports DataAccessObject
Imports SeriousBit.Licensing
Imports System.Deployment.Application
Imports System.Drawing.Printing
Imports System.Security.Cryptography

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Logger named after the frmMain type, so its output can be filtered by class.
    ''' </summary>
    Private logger As ILog = LogManager.GetLogger(GetType(frmMain))
    Private oldRowIndex As Integer = 0


    Private Const CUSTOM_CONTENT_HEIGHT As Integer = 30

    Private m_htEnv As Hashtable = New Hashtable
    Private m_bsEnvHistoryBinding As BindingSource

    Private m_bIsReg As Boolean = False
    Private m_bRegToWho As String = ""

    Private m_sOpenConnection As String = ""
    Private m_dAccountBalance As Decimal = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components may be Nothing, so it is checked first; on the finalizer path (disposing
            ' False) managed components are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form is disposed even if disposing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
