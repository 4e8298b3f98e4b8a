Imports System.Runtime.InteropServices
Imports System.Management
Module Module1
    Public depth As Integer
    Public select_node As Boolean
    Public node_pos As Integer
    ''' <summary>
    ''' Both ListView comparers read this on every comparison: True sorts ascending, False
    ''' descending.
    ''' </summary>
    Public sorting As Boolean
    Public copys() As String
    Public nodecut As TreeNode
    Public cutorcopy As Boolean
    Public cutitem() As ListViewItem
    Public cutfilenode As Integer
    Public beginchange As Boolean
    Public macode As String
    ''' <summary>
    ''' Builds macode from three parts in order: the first disk drive's signature written in
    ''' decimal, then the baseboard serial, then the BIOS serial, trimming the whole after each
    ''' step. For example, signature 305419896 and board serial "AB1" give "305419896AB1" before the
    ''' BIOS part is added.
    ''' </summary>
    Public Sub jiqima()
        Dim capacity As UInteger
        Dim firstcapacity As UInteger
        Dim serial As String

        Dim mos As New ManagementObjectSearcher("SELECT * FROM Win32_DiskDrive")
        Dim mos1 As New ManagementObjectSearcher("SELECT * FROM Win32_Processor")
        Dim mos3 As New ManagementObjectSearcher("SELECT * FROM Win32_BaseBoard")
        Dim mos2 As New System.Management.ManagementObjectSearcher("Select * from Win32_BIOS")
        Dim i As Integer = 0

        For Each wmi As ManagementObject In mos.Get
            capacity = wmi("signature")

            i = i + 1
            ' Only the first drive's signature is kept; later drives are read but ignored.
            If i = 1 Then
                firstcapacity = capacity
            End If

        Next

        macode = Trim(firstcapacity.ToString)
        For Each wmi As ManagementObject In mos3.Get
            serial = wmi("SerialNumber")
        Next
        macode = Trim(macode & serial)
        For Each wmi As ManagementObject In mos2.Get
            serial = wmi("SerialNumber")

        Next
        macode = Trim(macode & serial)
    End Sub
End Module
