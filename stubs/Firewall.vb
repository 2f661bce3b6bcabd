' Stand-in for the Windows Firewall COM objects HNetCfg.FwMgr and HNetCfg.FwOpenPort: an opened port is only recorded in FwMgr.Porte.
Imports System.Runtime.InteropServices

<ProgId("HNetCfg.FwMgr")>
Public Class FwMgr
    Public Shared ReadOnly Porte As New List(Of FwOpenPort)

    ''' <summary>
    ''' The manager serves as its own local policy and current profile.
    ''' </summary>
    Public ReadOnly Property LocalPolicy As FwMgr
        Get
            Return Me
        End Get
    End Property

    Public ReadOnly Property CurrentProfile As FwMgr
        Get
            Return Me
        End Get
    End Property

    Public ReadOnly Property GloballyOpenPorts As List(Of FwOpenPort)
        Get
            Return Porte
        End Get
    End Property
End Class

<ProgId("HNetCfg.FwOpenPort")>
Public Class FwOpenPort
    Public Port As Integer
    Public Scope As Integer
    Public Name As String
    Public Enabled As Boolean
End Class
