Imports System.Data.OleDb
Imports System.Text
Imports Microsoft.Win32
Imports System.Management
Imports System.Security.Cryptography
''' <summary>
''' Shows the trial or registration state and lets the user enter a registration code that is
''' checked against this machine and the installed program. On load, a machine identifier is built
''' into TextBox2 from disk, board and BIOS data, and marker files in the Windows system directory
''' are read. The trial counter lives in ci.dll, the saved code in pai.dll, and sor.dll's presence
''' forces the expired message. Load and Button1_Click derive the expected code in the same way, so
''' any change to that derivation must be made in both.
''' </summary>
Public Class Formzhuce

    Private Sub Formzhuce_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim bbuy As Boolean


        ' Seeds the counter file only when it is missing, so an existing value is never reset
        ' here.
        If (Not My.Computer.FileSystem.FileExists(Environment.SystemDirectory & "\ci.dll")) Then

            My.Computer.FileSystem.WriteAllText(Environment.SystemDirectory & "\ci.dll", "59190", False)
        End If

        ' Val turns non-numeric text into 0, which passes the range test below and shows zero days
        ' left.
        Dim times As Integer = Val(My.Computer.FileSystem.ReadAllText(Environment.SystemDirectory & "\ci.dll"))

        ' The day count must divide exactly: 3946 gives day 2 and fraction 0, while 3950 gives day
        ' 2 with a fraction of about 0.002, which is reported as expired.
        Dim day As Integer = times / 1973
        Dim deydou As Single = times / 1973
        deydou = deydou - day

        Dim serialnumber As String

        Dim mos As New System.Management.ManagementObjectSearcher("SELECT * FROM Win32_DiskDrive")
        Dim cpu As New ManagementObjectSearcher("SELECT * FROM Win32_Processor")
        Dim moser2 As New ManagementObjectSearcher("SELECT * FROM Win32_BaseBoard")




        Dim moser As New System.Management.ManagementObjectSearcher("Select * from Win32_BIOS")

        Dim capacity As UInteger
        Dim firstcapacity As UInteger

        Dim nomer As Integer = 0
        ' Only the first drive's signature is kept, so the identifier depends on drive enumeration
        ' order.
        For Each wmi As ManagementObject In mos.Get
            capacity = wmi("signature")

            nomer = nomer + 1
            If nomer = 1 Then
                firstcapacity = capacity
            End If

        Next

        TextBox2.Text = Trim(firstcapacity.ToString)
        ' The board and BIOS loops each keep only the last object's serial, which is appended to
        ' the identifier text.
        For Each wmi As ManagementObject In moser2.Get
            serialnumber = wmi("SerialNumber")
        Next
        TextBox2.Text = Trim(TextBox2.Text + serialnumber)

        For Each wmi As ManagementObject In moser.Get
            serialnumber = wmi("SerialNumber")

        Next


        TextBox2.Text = Trim(TextBox2.Text + serialnumber)
        bbuy = My.Computer.FileSystem.FileExists(Environment.SystemDirectory & "\pai.dll")

        Dim bbuy1 As Boolean

        Dim temstr As String

        ' With no saved code, the trial state depends only on sor.dll and the counter checks.
        If bbuy = False Then
            bbuy1 = My.Computer.FileSystem.FileExists(Environment.SystemDirectory & "\sor.dll")
            If bbuy1 Then
                Label1.Text = "the trial verion is over time,please register !"

            Else
                If deydou <> 0 Or times < 0 Or times > 59190 Then
                    Label1.Text = "the trial verion is over time,please register !"
                Else
                    Label1.Text = "trial version   left time:" & day
                End If
                

            End If
        Else
            temstr = My.Computer.FileSystem.ReadAllText(Environment.SystemDirectory & "\pai.dll")

            ' The expected code is two 8-character prefixes of Base64 SHA-1 digests: one over the
            ' machine identifier and one over the Base64 text of the program file's bytes. The
            ' result is 16 characters long.
            Dim md5serial As New System.Security.Cryptography.SHA1CryptoServiceProvider
            Dim txtbytes As Byte() = System.Text.Encoding.UTF8.GetBytes(TextBox2.Text)
            Dim hash As Byte() = md5serial.ComputeHash(txtbytes)
            Dim md5serialstr As String = Mid(Convert.ToBase64String(hash), 1, 8)
            Dim autoshiftlength As String = My.Computer.FileSystem.GetFileInfo(Application.StartupPath & "\" & "virtual_folder.exe").Length
            Dim afile As Byte()
            ' Hashing the program file's full contents means any change to that executable changes
            ' the second half of the code.
            afile = My.Computer.FileSystem.ReadAllBytes(Application.StartupPath & "\" & "virtual_folder.exe")
            autoshiftlength = Convert.ToBase64String(afile)
            txtbytes = System.Text.Encoding.UTF8.GetBytes(autoshiftlength)
            hash = md5serial.ComputeHash(txtbytes)
            Dim md5autoshiftstr As String = Mid(Convert.ToBase64String(hash), 1, 8)
            Dim str3 As String = md5serialstr & md5autoshiftstr

            ' The comparison is ordinal and case-sensitive, so the stored text must match exactly,
            ' with no trailing whitespace.
            If String.Compare(temstr, str3) = 0 Then


                Label1.Text = "you have registered the software."
                Label2.Visible = False
                Label3.Visible = False
                TextBox1.Visible = False
                TextBox2.Visible = False
                Button1.Visible = False
            Else
                bbuy1 = My.Computer.FileSystem.FileExists(Environment.SystemDirectory & "\sor.dll")
                If bbuy1 Then
                    Label1.Text = "the trial verion is over time,please register !"
                    Exit Sub
                Else
                    If deydou <> 0 Or times < 0 Or times > 59190 Then
                        Label1.Text = "the trial verion is over time,please register !"
                    Else
                        Label1.Text = "trial version   left time:" & day
                    End If

                End If

            End If

            temstr = ""
            str3 = ""
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' The typed code is written to pai.dll before it is checked and stays there even if the
        ' check fails, so Load will compare it again the next time the form opens.
        My.Computer.FileSystem.WriteAllText(Environment.SystemDirectory & "\pai.dll", TextBox1.Text, False)
        Dim temstr As String, txtbytes As Byte(), hash As Byte()
        temstr = My.Computer.FileSystem.ReadAllText(Environment.SystemDirectory & "\pai.dll")

        Dim md5serial As New System.Security.Cryptography.SHA1CryptoServiceProvider
        txtbytes = System.Text.Encoding.UTF8.GetBytes(TextBox2.Text)
        hash = md5serial.ComputeHash(txtbytes)
        Dim md5serialstr As String = Mid(Convert.ToBase64String(hash), 1, 8)
        Dim autoshiftlength As String = My.Computer.FileSystem.GetFileInfo(Application.StartupPath & "\" & "virtual_folder.exe").Length
        Dim afile As Byte()
        afile = My.Computer.FileSystem.ReadAllBytes(Application.StartupPath & "\" & "virtual_folder.exe")
        autoshiftlength = Convert.ToBase64String(afile)
        txtbytes = System.Text.Encoding.UTF8.GetBytes(autoshiftlength)
        hash = md5serial.ComputeHash(txtbytes)
        Dim md5autoshiftstr As String = Mid(Convert.ToBase64String(hash), 1, 8)
        Dim str3 As String = md5serialstr & md5autoshiftstr

        ' A match closes the form. A mismatch leaves the form open so the user can retry.
        If String.Compare(temstr, str3) = 0 Then
            Label1.Text = "you have registered the software."
            MsgBox("success!")
            Me.Close()
        Else

            MsgBox("fail!")
        End If

        temstr = ""
        str3 = ""
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Opens the ordering page in the default browser through the shell.
        Process.Start("http://www.sharebank.com.cn/en/reg.php?softid=YOUR_SOFT_ID#order")
    End Sub

    
End Class
