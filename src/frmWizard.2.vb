Imports System
Imports Microsoft.VisualBasic
Imports System.Management
Imports System.ComponentModel
Imports System.ServiceProcess
Imports System.Diagnostics.EventLog
Imports Microsoft.Win32

Partial Public Class frmWizard
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "


#End Region


End Class
