' Stand-in for the Windows service manager (ServiceController, and ManagementObject for Win32_Service): a service is its key under HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\services, its state a value "Status" there.
Imports Microsoft.Win32

Namespace Global.System.ServiceProcess

    Public Class ServiceController
        Public ReadOnly ServiceName As String

        Public Sub New(ByVal name As String)
            ServiceName = name
        End Sub

        ''' <summary>
        ''' Mono keeps key names in lower case, so a service's name is read back from its DisplayName.
        ''' </summary>
        Public Shared Function GetServices() As ServiceController()
            Using k As RegistryKey = Registry.LocalMachine.CreateSubKey("SYSTEM\CurrentControlSet\services")
                Return k.GetSubKeyNames().Select(Function(n) New ServiceController(CStr(Leggi(n, "DisplayName", n)))).ToArray()
            End Using
        End Function

        ''' <summary>
        ''' Each key is closed again after use: Mono's registry keeps the values of a key left open and
        ''' would not see what the service exe writes or deletes afterwards.
        ''' </summary>
        Friend Shared Function Leggi(ByVal nome As String, ByVal valore As String, ByVal predefinito As Object) As Object
            Using k As RegistryKey = Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\services\" & nome)
                Return If(k Is Nothing, predefinito, k.GetValue(valore, predefinito))
            End Using
        End Function

        Public ReadOnly Property Status As ServiceControllerStatus
            Get
                Return CType(Leggi(ServiceName, "Status", ServiceControllerStatus.Stopped), ServiceControllerStatus)
            End Get
        End Property

        Public ReadOnly Property CanStop As Boolean
            Get
                Return Status = ServiceControllerStatus.Running
            End Get
        End Property

        Public Sub Start()
            Imposta(ServiceControllerStatus.Running)
        End Sub

        Public Sub [Stop]()
            Imposta(ServiceControllerStatus.Stopped)
        End Sub

        Private Sub Imposta(ByVal stato As ServiceControllerStatus)
            Using k As RegistryKey = Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\services\" & ServiceName, True)
                k.SetValue("Status", CInt(stato))
                ' Written at once: Mono would write it later, when "-u" may have deleted the key.
                k.Flush()
            End Using
        End Sub
    End Class

End Namespace

Namespace Global.System.Management

    Public Class ManagementObject
        Private ReadOnly Nome As String
        Private PathName As Object

        ''' <summary>
        ''' Only the path form Win32_Service.Name='x' is understood.
        ''' </summary>
        Public Sub New(ByVal path As String)
            Nome = path.Split("'"c)(1)
        End Sub

        Public Sub [Get]()
            PathName = Global.System.ServiceProcess.ServiceController.Leggi(Nome, "ImagePath", Nothing)
        End Sub

        ''' <summary>
        ''' Only "PathName" is had.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal propertyName As String) As Object
            Get
                Return PathName
            End Get
        End Property
    End Class

End Namespace
