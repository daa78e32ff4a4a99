Imports Microsoft.Win32
Imports System.Runtime.InteropServices

''' <summary>
''' Writes and removes the registry entries that make a COM class an ActiveX control that a VB6
''' form can place. Called from the ComRegisterFunction and ComUnregisterFunction of the control.
''' </summary>
Friend Module ComRegistration
    ' OLEMISC flags of a visible control: RECOMPOSEONRESIZE, INSIDEOUT, ACTIVATEWHENVISIBLE and
    ' SETCLIENTSITEFIRST.
    Private Const OLEMISC_RECOMPOSEONRESIZE As Integer = &H1
    Private Const OLEMISC_INSIDEOUT As Integer = &H80
    Private Const OLEMISC_ACTIVATEWHENVISIBLE As Integer = &H100
    Private Const OLEMISC_SETCLIENTSITEFIRST As Integer = &H20000

    Private ReadOnly subKeys() As String = {"Control", "MiscStatus", "TypeLib", "Version"}

    Private Function ClsidKeyName(ByVal t As Type) As String
        Return "CLSID\" & t.GUID.ToString("B")
    End Function

    Public Sub RegisterControl(ByVal t As Type)
        Dim miscStatus As Integer = OLEMISC_RECOMPOSEONRESIZE Or OLEMISC_INSIDEOUT Or _
            OLEMISC_ACTIVATEWHENVISIBLE Or OLEMISC_SETCLIENTSITEFIRST
        Dim version As Version = t.Assembly.GetName().Version

        Using key As RegistryKey = Registry.ClassesRoot.CreateSubKey(ClsidKeyName(t))
            key.CreateSubKey("Control").Close()
            Using misc As RegistryKey = key.CreateSubKey("MiscStatus")
                misc.SetValue("", miscStatus.ToString())
            End Using
            Using typeLib As RegistryKey = key.CreateSubKey("TypeLib")
                ' The type library takes the assembly's Guid, as tlbexp does.
                Dim typeLibId As GuidAttribute = CType(Attribute.GetCustomAttribute(t.Assembly, GetType(GuidAttribute)), GuidAttribute)
                typeLib.SetValue("", New Guid(typeLibId.Value).ToString("B"))
            End Using
            Using ver As RegistryKey = key.CreateSubKey("Version")
                ver.SetValue("", version.Major & "." & version.Minor)
            End Using
        End Using
    End Sub

    Public Sub UnregisterControl(ByVal t As Type)
        Using key As RegistryKey = Registry.ClassesRoot.OpenSubKey(ClsidKeyName(t), True)
            If key Is Nothing Then
                Return
            End If
            For Each name As String In subKeys
                key.DeleteSubKeyTree(name, False)
            Next
        End Using
    End Sub
End Module
