Option Strict Off
Option Explicit On
Imports VB=Microsoft.VisualBasic
Imports System.Net.Mail
Imports System.ComponentModel
Imports System.Data.SqlClient

Partial Public Class frmWebUpload
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private TestInt As Integer = -3

    Private LoadDone As Boolean = False
    Private ItemsChangedCnt As Integer = 0
    Private StoreCriteriaStr As String = ""
    Private TheUpdateCmd As String = ""

    ''' <summary>
    ''' InitializeComponent builds the form's controls, so it has to run before anything uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The disposing flag is False when called from a finalizer, and components stays
            ' Nothing if the designer created no container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally, the base form is disposed even if freeing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
