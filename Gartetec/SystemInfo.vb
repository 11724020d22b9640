Imports System.Management

Public Class SystemInfo

    ' Get system info can be modified in the future to accomodate for CPU replacement
    ' Set the following values based on the parts you want to include 

    Public Shared Function GetSystemInfo(Optional ByRef rawidcm As String = "") As String

        ' The first result is kept for the life of the process, so changing the Use flags later
        ' has no effect.
        If CachedIDCM <> "" Then
            rawidcm = CachedRawIDCM
            Return CachedIDCM

        End If

        Dim strCPU As String = ""

        ' The parts are joined in this order with no separator. Changing the order or any flag
        ' changes the hash and so every machine id.
        If UseProcessorID Then
            strCPU &= RunQuery("Processor", "ProcessorId")
        End If
        If UseBaseBoardProduct Then
            strCPU &= RunQuery("BaseBoard", "Product")
        End If
        If UseBaseBoardManufacturer Then
            strCPU &= RunQuery("BaseBoard", "Manufacturer")
        End If

        If UseDiskDriveSignature Then
            strCPU &= RunQuery("DiskDrive", "Signature")
        End If
        If UseVideoControllerCaption Then
            strCPU &= RunQuery("VideoController", "Caption")
        End If
        If UsePhysicalMediaSerialNumber Then
            strCPU &= RunQuery("PhysicalMedia", "SerialNumber")
        End If
        If UseBiosVersion Then
            strCPU &= RunQuery("BIOS", "Version")
        End If
        If UseWindowsSerialNumber Then
            strCPU &= RunQuery("OperatingSystem", "SerialNumber")
        End If

        rawidcm = strCPU

        ' The raw id always adds these two values, whatever the flags say. They are not part of
        ' the hash.
        rawidcm &= RunQuery("VideoController", "Caption")
        rawidcm &= RunQuery("DiskDrive", "Signature")
        CachedRawIDCM = rawidcm

        strCPU = Util.md5(strCPU)

        CachedIDCM = strCPU

        Return strCPU


    End Function


    Private Sub New()

    End Sub

    Private Shared CachedIDCM As String = ""
    Private Shared CachedRawIDCM As String = ""
    Public Shared UseProcessorID As Boolean = True
    Public Shared UseBaseBoardProduct As Boolean = True
    Public Shared UseBaseBoardManufacturer As Boolean = True
    Public Shared UseDiskDriveSignature As Boolean = False '90 percent of computers wouldn't work because this value is empty, didn't try on a sever though
    Public Shared UseVideoControllerCaption As Boolean = False 'on vmware the resolution changes every start, then at a later point it can be jammed to stay 1280x800, needs testing if this value is an issue on other video cards
    Public Shared UsePhysicalMediaSerialNumber As Boolean = False 'This is an empty value on 9 out of 10 computers
    Public Shared UseBiosVersion As Boolean = True
    Public Shared UseBiosManufacturer As Boolean = True 'some BIOS manufacturing values seem to change when reflashing the bios. More testing needed
    Public Shared UseWindowsSerialNumber As Boolean = True


#Region "hardware functions"

    ''' <summary>
    ''' Only the first instance is read. Returns "" if that instance's value is null, there are no
    ''' instances, or the query fails.
    ''' </summary>
    Private Shared Function RunQuery(ByVal TableName As String, ByVal MethodName As String) As String
        Try
            Dim mc As New Management.ManagementObjectSearcher("Select * from Win32_" & TableName)
            For Each mo As Management.ManagementObject In mc.Get
                If Not IsNothing(mo(MethodName)) Then
                    Return mo(MethodName).ToString
                End If

                Return ""

            Next
        Catch ex As ManagementException
        Catch COM_ex As System.Runtime.InteropServices.COMException
        End Try
        Return ""
    End Function
#End Region

End Class
