Imports System.IO.Ports
Imports System.Reflection
Imports System.Management


''' <summary>
''' Class for information about DLL and OS
''' </summary>
''' <remarks></remarks>
Public Class Info

    ''' <summary>
    ''' Get version of DLL
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function Get_DLL_Version() As String
        ' Returns the version of this library's assembly, not the version of the host application.
        Dim stAssName As AssemblyName = Assembly.GetExecutingAssembly.GetName

        Return stAssName.Version.ToString
    End Function

    ''' <summary>
    ''' Get Windows version
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function Get_Windows_Version() As String
        Dim objCI As New Microsoft.VisualBasic.Devices.ComputerInfo

        Return objCI.OSFullName
    End Function

    ''' <summary>
    ''' Get OS version
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function Get_OS_Version() As String
        Dim objCI As New Microsoft.VisualBasic.Devices.ComputerInfo

        Return objCI.OSVersion
    End Function

    ''' <summary>
    ''' Get RAM of OS
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function Get_RAM() As String
        Dim objCI As New Microsoft.VisualBasic.Devices.ComputerInfo

        ' Bytes divided by 2^30, rounded to whole GB, with ",00" appended as literal text.
        ' Example: 12,884,901,888 bytes gives "12,00 GB".
        Return (objCI.TotalPhysicalMemory / 1073741824).ToString("0") & ",00 GB"
    End Function

    ''' <summary>
    ''' Get IP of OS
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function Get_IP() As String
        Dim manObjSearch As New ManagementObjectSearcher("SELECT * FROM Win32_NetworkAdapterConfiguration WHERE IPEnabled = True")
        Dim manObjReturn As ManagementObjectCollection = manObjSearch.Get()
        Dim manObj As ManagementObject
        Dim IPadress(1) As String

        ' With several adapters the last one wins. With none, IPadress(0) stays Nothing and
        ' Nothing is returned.
        For Each manObj In manObjReturn
            ' IPAddress is a string array per adapter. Only its first entry is returned.
            IPadress = DirectCast(manObj.GetPropertyValue("IPAddress"), String())
            manObj.Dispose()
        Next
        manObjReturn.Dispose()
        manObjSearch.Dispose()

        Return IPadress(0)
    End Function

End Class
