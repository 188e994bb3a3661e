' Collects recording settings from a form, checks them, and writes them as one dash-separated line
' to params.txt at the root of one particular removable disk, then ejects that disk and quits.
' Button1_Click does the work in order: it validates eighteen numeric text boxes, then finds the
' disk over WMI by its Win32_DiskDrive caption and maps it through its partitions to a removable
' drive letter. It then builds the parameter string from radio buttons and boxes, writes it, and
' calls EjectUSB with that drive letter. The CheckedChanged handlers enable or disable groups of
' boxes to match the chosen options, Timer1 shows the current time, and Form1_Load prints disk
' captions to the console.
Imports Microsoft.Win32.SafeHandles.SafeFileHandle
Imports Microsoft.Win32.SafeHandles
Imports System
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Management
Public Class Form1

    Private Declare Function CreateFile Lib "kernel32" Alias "CreateFileA" (ByVal lpFileName As String, ByVal dwDesiredAccess As Integer, ByVal dwShareMode As Integer, ByVal lpSecurityAttributes As IntPtr, ByVal dwCreationDisposition As Integer, ByVal dwFlagsAndAttributes As Integer, ByVal hTemplateFile As IntPtr) As IntPtr
    ''' <summary>
    ''' EjectUSB passes no input or output buffer to this call, so dwBytesReturned is only there to
    ''' fill the ByRef parameter.
    ''' </summary>
    Private Declare Function DeviceIoControl Lib "kernel32" (ByVal hDevice As IntPtr, ByVal dwIoControlCode As Integer, ByVal lpInBuffer As IntPtr, ByVal nInBufferSize As Integer, ByVal lpOutBuffer As IntPtr, ByVal nOutBufferSize As Integer, ByRef lpBytesReturned As Integer, ByVal lpOverlapped As IntPtr) As Integer
    Private Declare Function CloseHandle Lib "kernel32" (ByVal hObject As IntPtr) As Integer
    ''' <summary>
    ''' CreateFile returns -1 when it cannot open the path, and EjectUSB compares the returned
    ''' handle against this value to decide whether to try again.
    ''' </summary>
    Private Const INVALID_HANDLE_VALUE As Integer = -1
    Private Const OPEN_EXISTING As Integer = 3
    Private Const GENERIC_READ As Integer = &H80000000
    Private Const GENERIC_WRITE As Integer = &H40000000
    ''' <summary>
    ''' This is the control code sent to the opened volume to ask the device to eject its media.
    ''' </summary>
    Private Const IOCTL_STORAGE_EJECT_MEDIA As Integer = &H2D4808
    ''' <summary>
    ''' The volume is opened with only read sharing, so the open can fail while another handle has
    ''' it open for writing, and the retry loop in EjectUSB waits that out.
    ''' </summary>
    Public Const FILE_SHARE_READ As Integer = 1
    Public Const FILE_SHARE_WRITE As Integer = 2


    ''' <summary>
    ''' Opens the volume for a drive letter through the \\.\X: device path, sends the eject request
    ''' and closes the handle. A letter such as "E" becomes \\.\E:, and a string that already ends
    ''' in ":" gets no second colon. Nothing is reported back to the caller, so a drive that cannot
    ''' be opened just stays mounted.
    ''' </summary>
    Private Sub EjectUSB(ByVal driveletter As String)
        Dim _driveletter As String = "\\.\" & driveletter
        If Not _driveletter.EndsWith(":") Then _driveletter &= ":"

        Dim hUSB As IntPtr
        Dim tries As Integer = 0
            ' Read access with OPEN_EXISTING is enough for the eject control code, and no file is
            ' created.
            hUSB = CreateFile(_driveletter, GENERIC_READ, FILE_SHARE_READ, 0, OPEN_EXISTING, 0, 0)
            ' The volume may stay busy for a moment after the write. It is tried for about two
            ' seconds; if it still cannot be opened, it is left for the user to eject.
            Do Until hUSB <> INVALID_HANDLE_VALUE Or tries = 20
                System.Threading.Thread.Sleep(100)
                tries += 1
                hUSB = CreateFile(_driveletter, GENERIC_READ, FILE_SHARE_READ, 0, OPEN_EXISTING, 0, 0)

            Loop
            ' After 20 attempts at 100 ms each, no handle was obtained, so there is nothing to
            ' close and the method returns.
            If hUSB = INVALID_HANDLE_VALUE Then Exit Sub
            Dim dwBytesReturned As Integer = 0
            DeviceIoControl(hUSB, IOCTL_STORAGE_EJECT_MEDIA, IntPtr.Zero, 0, IntPtr.Zero, 0, dwBytesReturned, IntPtr.Zero)

            ' The handle is closed whether or not the eject request succeeded.
            CloseHandle(hUSB)

    End Sub


    ''' <summary>
    ''' Runs the whole save: validate, find the device, build the parameter line, write it, eject
    ''' and exit. Each stage returns early with a message box on failure, so nothing is written
    ''' unless every field passes and the device is found.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim stringparam As String
        Dim unitdescription As String
        Dim i As Integer
        Dim errorcase As Byte
        ' errorcase acts as a flag: 0 means every check so far has passed and 1 means at least one
        ' failed. Nothing sets it back to 0, so each later stage is skipped once it is 1.
        errorcase = 0
        unitdescription = "none"
        stringparam = ""
        'check if the data is ok
        For i = 0 To Len(Me.Text1.Text) - 1
            ' A box is flagged and turned red for any character that is not a digit 0-9. This also
            ' rejects signs, spaces and decimal points, so the CDec calls further down only ever
            ' see digit strings.
            If Me.Text1.Text.Chars(i) <> "0" And Me.Text1.Text.Chars(i) <> "1" And Me.Text1.Text.Chars(i) <> "2" And Me.Text1.Text.Chars(i) <> "3" And Me.Text1.Text.Chars(i) <> "4" And Me.Text1.Text.Chars(i) <> "5" And Me.Text1.Text.Chars(i) <> "6" And Me.Text1.Text.Chars(i) <> "7" And Me.Text1.Text.Chars(i) <> "8" And Me.Text1.Text.Chars(i) <> "9" Then
                errorcase = 1
                Me.Text1.ForeColor = Color.Red
            End If
        Next i
        'second text box
        For i = 0 To Len(Me.Text2.Text) - 1
            If Me.Text2.Text.Chars(i) <> "0" And Me.Text2.Text.Chars(i) <> "1" And Me.Text2.Text.Chars(i) <> "2" And Me.Text2.Text.Chars(i) <> "3" And Me.Text2.Text.Chars(i) <> "4" And Me.Text2.Text.Chars(i) <> "5" And Me.Text2.Text.Chars(i) <> "6" And Me.Text2.Text.Chars(i) <> "7" And Me.Text2.Text.Chars(i) <> "8" And Me.Text2.Text.Chars(i) <> "9" Then
                errorcase = 1
                Me.Text2.ForeColor = Color.Red
            End If
        Next i
        'third text box
        For i = 0 To Len(Me.Text3.Text) - 1
            If Me.Text3.Text.Chars(i) <> "0" And Me.Text3.Text.Chars(i) <> "1" And Me.Text3.Text.Chars(i) <> "2" And Me.Text3.Text.Chars(i) <> "3" And Me.Text3.Text.Chars(i) <> "4" And Me.Text3.Text.Chars(i) <> "5" And Me.Text3.Text.Chars(i) <> "6" And Me.Text3.Text.Chars(i) <> "7" And Me.Text3.Text.Chars(i) <> "8" And Me.Text3.Text.Chars(i) <> "9" Then
                errorcase = 1
                Me.Text3.ForeColor = Color.Red
            End If
        Next i
        'fourth text box
        For i = 0 To Len(Me.Text4.Text) - 1
            If Me.Text4.Text.Chars(i) <> "0" And Me.Text4.Text.Chars(i) <> "1" And Me.Text4.Text.Chars(i) <> "2" And Me.Text4.Text.Chars(i) <> "3" And Me.Text4.Text.Chars(i) <> "4" And Me.Text4.Text.Chars(i) <> "5" And Me.Text4.Text.Chars(i) <> "6" And Me.Text4.Text.Chars(i) <> "7" And Me.Text4.Text.Chars(i) <> "8" And Me.Text4.Text.Chars(i) <> "9" Then
                errorcase = 1
                Me.Text4.ForeColor = Color.Red
            End If
        Next i
        'fifth text box
        For i = 0 To Len(Me.Text5.Text) - 1
            If Me.Text5.Text.Chars(i) <> "0" And Me.Text5.Text.Chars(i) <> "1" And Me.Text5.Text.Chars(i) <> "2" And Me.Text5.Text.Chars(i) <> "3" And Me.Text5.Text.Chars(i) <> "4" And Me.Text5.Text.Chars(i) <> "5" And Me.Text5.Text.Chars(i) <> "6" And Me.Text5.Text.Chars(i) <> "7" And Me.Text5.Text.Chars(i) <> "8" And Me.Text5.Text.Chars(i) <> "9" Then
                errorcase = 1
                Me.Text5.ForeColor = Color.Red
            End If
        Next i

        'sixth text box
        For i = 0 To Len(Me.Text6.Text) - 1
            If Me.Text6.Text.Chars(i) <> "0" And Me.Text6.Text.Chars(i) <> "1" And Me.Text6.Text.Chars(i) <> "2" And Me.Text6.Text.Chars(i) <> "3" And Me.Text6.Text.Chars(i) <> "4" And Me.Text6.Text.Chars(i) <> "5" And Me.Text6.Text.Chars(i) <> "6" And Me.Text6.Text.Chars(i) <> "7" And Me.Text6.Text.Chars(i) <> "8" And Me.Text6.Text.Chars(i) <> "9" Then
                errorcase = 1
                Me.Text6.ForeColor = Color.Red
            End If
        Next i

        'seventh text box
        For i = 0 To Len(Me.Text7.Text) - 1
            If Me.Text7.Text.Chars(i) <> "0" And Me.Text7.Text.Chars(i) <> "1" And Me.Text7.Text.Chars(i) <> "2" And Me.Text7.Text.Chars(i) <> "3" And Me.Text7.Text.Chars(i) <> "4" And Me.Text7.Text.Chars(i) <> "5" And Me.Text7.Text.Chars(i) <> "6" And Me.Text7.Text.Chars(i) <> "7" And Me.Text7.Text.Chars(i) <> "8" And Me.Text7.Text.Chars(i) <> "9" Then
                errorcase = 1
                Me.Text7.ForeColor = Color.Red
            End If
        Next i

        'eight box
        For i = 0 To Len(Me.Text8.Text) - 1
            If Me.Text8.Text.Chars(i) <> "0" And Me.Text8.Text.Chars(i) <> "1" And Me.Text8.Text.Chars(i) <> "2" And Me.Text8.Text.Chars(i) <> "3" And Me.Text8.Text.Chars(i) <> "4" And Me.Text8.Text.Chars(i) <> "5" And Me.Text8.Text.Chars(i) <> "6" And Me.Text8.Text.Chars(i) <> "7" And Me.Text8.Text.Chars(i) <> "8" And Me.Text8.Text.Chars(i) <> "9" Then
                errorcase = 1
                Me.Text8.ForeColor = Color.Red
            End If
        Next i
        ' Text9 to Text12 and TextBox1 to TextBox6 get the same digit-only check, and all eighteen
        ' boxes are checked even while the option handlers have disabled them.
        For i = 0 To Len(Me.Text9.Text) - 1
            If Me.Text9.Text.Chars(i) <> "0" And Me.Text9.Text.Chars(i) <> "1" And Me.Text9.Text.Chars(i) <> "2" And Me.Text9.Text.Chars(i) <> "3" And Me.Text9.Text.Chars(i) <> "4" And Me.Text9.Text.Chars(i) <> "5" And Me.Text9.Text.Chars(i) <> "6" And Me.Text9.Text.Chars(i) <> "7" And Me.Text9.Text.Chars(i) <> "8" And Me.Text9.Text.Chars(i) <> "9" Then
                errorcase = 1
                Me.Text9.ForeColor = Color.Red
            End If
        Next i
        For i = 0 To Len(Me.Text10.Text) - 1
            If Me.Text10.Text.Chars(i) <> "0" And Me.Text10.Text.Chars(i) <> "1" And Me.Text10.Text.Chars(i) <> "2" And Me.Text10.Text.Chars(i) <> "3" And Me.Text10.Text.Chars(i) <> "4" And Me.Text10.Text.Chars(i) <> "5" And Me.Text10.Text.Chars(i) <> "6" And Me.Text10.Text.Chars(i) <> "7" And Me.Text10.Text.Chars(i) <> "8" And Me.Text10.Text.Chars(i) <> "9" Then
                errorcase = 1
                Me.Text10.ForeColor = Color.Red
            End If
        Next i
        For i = 0 To Len(Me.Text11.Text) - 1
            If Me.Text11.Text.Chars(i) <> "0" And Me.Text11.Text.Chars(i) <> "1" And Me.Text11.Text.Chars(i) <> "2" And Me.Text11.Text.Chars(i) <> "3" And Me.Text11.Text.Chars(i) <> "4" And Me.Text11.Text.Chars(i) <> "5" And Me.Text11.Text.Chars(i) <> "6" And Me.Text11.Text.Chars(i) <> "7" And Me.Text11.Text.Chars(i) <> "8" And Me.Text11.Text.Chars(i) <> "9" Then
                errorcase = 1
                Me.Text11.ForeColor = Color.Red
            End If
        Next i
        For i = 0 To Len(Me.Text12.Text) - 1
            If Me.Text12.Text.Chars(i) <> "0" And Me.Text12.Text.Chars(i) <> "1" And Me.Text12.Text.Chars(i) <> "2" And Me.Text12.Text.Chars(i) <> "3" And Me.Text12.Text.Chars(i) <> "4" And Me.Text12.Text.Chars(i) <> "5" And Me.Text12.Text.Chars(i) <> "6" And Me.Text12.Text.Chars(i) <> "7" And Me.Text12.Text.Chars(i) <> "8" And Me.Text12.Text.Chars(i) <> "9" Then
                errorcase = 1
                Me.Text12.ForeColor = Color.Red
            End If
        Next i
        For i = 0 To Len(Me.TextBox1.Text) - 1
            If Me.TextBox1.Text.Chars(i) <> "0" And Me.TextBox1.Text.Chars(i) <> "1" And Me.TextBox1.Text.Chars(i) <> "2" And Me.TextBox1.Text.Chars(i) <> "3" And Me.TextBox1.Text.Chars(i) <> "4" And Me.TextBox1.Text.Chars(i) <> "5" And Me.TextBox1.Text.Chars(i) <> "6" And Me.TextBox1.Text.Chars(i) <> "7" And Me.TextBox1.Text.Chars(i) <> "8" And Me.TextBox1.Text.Chars(i) <> "9" Then
                errorcase = 1
                Me.TextBox1.ForeColor = Color.Red
            End If
        Next i
        For i = 0 To Len(Me.TextBox2.Text) - 1
            If Me.TextBox2.Text.Chars(i) <> "0" And Me.TextBox2.Text.Chars(i) <> "1" And Me.TextBox2.Text.Chars(i) <> "2" And Me.TextBox2.Text.Chars(i) <> "3" And Me.TextBox2.Text.Chars(i) <> "4" And Me.TextBox2.Text.Chars(i) <> "5" And Me.TextBox2.Text.Chars(i) <> "6" And Me.TextBox2.Text.Chars(i) <> "7" And Me.TextBox2.Text.Chars(i) <> "8" And Me.TextBox2.Text.Chars(i) <> "9" Then
                errorcase = 1
                Me.TextBox2.ForeColor = Color.Red
            End If
        Next i
        For i = 0 To Len(Me.TextBox3.Text) - 1
            If Me.TextBox3.Text.Chars(i) <> "0" And Me.TextBox3.Text.Chars(i) <> "1" And Me.TextBox3.Text.Chars(i) <> "2" And Me.TextBox3.Text.Chars(i) <> "3" And Me.TextBox3.Text.Chars(i) <> "4" And Me.TextBox3.Text.Chars(i) <> "5" And Me.TextBox3.Text.Chars(i) <> "6" And Me.TextBox3.Text.Chars(i) <> "7" And Me.TextBox3.Text.Chars(i) <> "8" And Me.TextBox3.Text.Chars(i) <> "9" Then
                errorcase = 1
                Me.TextBox3.ForeColor = Color.Red
            End If
        Next i
        For i = 0 To Len(Me.TextBox4.Text) - 1
            If Me.TextBox4.Text.Chars(i) <> "0" And Me.TextBox4.Text.Chars(i) <> "1" And Me.TextBox4.Text.Chars(i) <> "2" And Me.TextBox4.Text.Chars(i) <> "3" And Me.TextBox4.Text.Chars(i) <> "4" And Me.TextBox4.Text.Chars(i) <> "5" And Me.TextBox4.Text.Chars(i) <> "6" And Me.TextBox4.Text.Chars(i) <> "7" And Me.TextBox4.Text.Chars(i) <> "8" And Me.TextBox4.Text.Chars(i) <> "9" Then
                errorcase = 1
                Me.TextBox4.ForeColor = Color.Red
            End If
        Next i

        For i = 0 To Len(Me.TextBox5.Text) - 1
            If Me.TextBox5.Text.Chars(i) <> "0" And Me.TextBox5.Text.Chars(i) <> "1" And Me.TextBox5.Text.Chars(i) <> "2" And Me.TextBox5.Text.Chars(i) <> "3" And Me.TextBox5.Text.Chars(i) <> "4" And Me.TextBox5.Text.Chars(i) <> "5" And Me.TextBox5.Text.Chars(i) <> "6" And Me.TextBox5.Text.Chars(i) <> "7" And Me.TextBox5.Text.Chars(i) <> "8" And Me.TextBox5.Text.Chars(i) <> "9" Then
                errorcase = 1
                Me.TextBox5.ForeColor = Color.Red
            End If
        Next i
        For i = 0 To Len(Me.TextBox6.Text) - 1
            If Me.TextBox6.Text.Chars(i) <> "0" And Me.TextBox6.Text.Chars(i) <> "1" And Me.TextBox6.Text.Chars(i) <> "2" And Me.TextBox6.Text.Chars(i) <> "3" And Me.TextBox6.Text.Chars(i) <> "4" And Me.TextBox6.Text.Chars(i) <> "5" And Me.TextBox6.Text.Chars(i) <> "6" And Me.TextBox6.Text.Chars(i) <> "7" And Me.TextBox6.Text.Chars(i) <> "8" And Me.TextBox6.Text.Chars(i) <> "9" Then
                errorcase = 1
                Me.TextBox6.ForeColor = Color.Red
            End If
        Next i
        'check if length is ok
        If errorcase = 0 Then
            ' An empty box passes the digit loop because that loop runs zero times, so empty boxes
            ' are caught here instead. They are not coloured red; only the general message is
            ' shown. Disabled boxes count too, so every box needs a value whatever options are
            ' chosen.
            If (Len(Me.Text1.Text) = 0 Or Len(Me.Text2.Text) = 0 Or _
               Len(Me.Text3.Text) = 0 Or Len(Me.Text4.Text) = 0 Or _
               Len(Me.Text5.Text) = 0 Or Len(Me.Text6.Text) = 0 Or _
               Len(Me.Text7.Text) = 0 Or Len(Me.Text8.Text) = 0 Or _
               Len(Me.Text9.Text) = 0 Or Len(Me.Text10.Text) = 0 Or _
               Len(Me.Text11.Text) = 0 Or Len(Me.Text12.Text) = 0 Or _
               Len(Me.TextBox1.Text) = 0 Or Len(Me.TextBox2.Text) = 0 Or _
               Len(Me.TextBox3.Text) = 0 Or Len(Me.TextBox4.Text) = 0 Or _
               Len(Me.TextBox5.Text) = 0 Or Len(Me.TextBox6.Text) = 0) Then
                errorcase = 1
            End If
        End If
        If errorcase = 0 Then
            ' The year must be exactly four digits, so "24" or "02024" is rejected.
            If Len(Me.Text1.Text) <> 4 Then
                errorcase = 1
                Me.Text1.ForeColor = Color.Red
            End If

            ' These range checks run only after the digit and emptiness checks pass, so CDec
            ' always gets a non-empty digit string. Month must be 1-12 and day 1-31, and the day
            ' is not compared with the month.
            If CDec(Me.Text2.Text) = 0 Or CDec(Me.Text2.Text) > 12 Then
                Me.Text2.ForeColor = Color.Red
                errorcase = 1
            End If
            If CDec(Me.Text3.Text) = 0 Or CDec(Me.Text3.Text) > 31 Then
                errorcase = 1
                Me.Text3.ForeColor = Color.Red
            End If
            ' Hours accept 0-23 and minutes and seconds accept 0-59, with zero allowed here,
            ' unlike month and day. Leading zeros are fine: "07" converts to 7.
            If CDec(Me.Text4.Text) > 23 Then
                errorcase = 1
                Me.Text4.ForeColor = Color.Red
            End If
            If CDec(Me.Text5.Text) > 59 Then
                errorcase = 1
                Me.Text5.ForeColor = Color.Red
            End If
            If CDec(Me.Text6.Text) > 59 Then
                errorcase = 1
                Me.Text6.ForeColor = Color.Red
            End If
            ' Text7-Text9 and Text10-Text12 are two hour-minute-second triples with the same
            ' limits, and the code does not compare one triple with the other.
            If CDec(Me.Text7.Text) > 23 Then
                errorcase = 1
                Me.Text7.ForeColor = Color.Red
            End If
            If CDec(Me.Text8.Text) > 59 Then
                errorcase = 1
                Me.Text8.ForeColor = Color.Red
            End If
            If CDec(Me.Text9.Text) > 59 Then
                errorcase = 1
                Me.Text9.ForeColor = Color.Red
            End If
            If CDec(Me.Text10.Text) > 23 Then
                errorcase = 1
                Me.Text10.ForeColor = Color.Red
            End If
            If CDec(Me.Text11.Text) > 59 Then
                errorcase = 1
                Me.Text11.ForeColor = Color.Red
            End If
            If CDec(Me.Text12.Text) > 59 Then
                errorcase = 1
                Me.Text12.ForeColor = Color.Red
            End If
            ' TextBox1-TextBox3 and TextBox4-TextBox6 form a second pair of hour-minute-second
            ' triples under the same limits.
            If CDec(Me.TextBox1.Text) > 23 Then
                errorcase = 1
                Me.TextBox1.ForeColor = Color.Red
            End If
            If CDec(Me.TextBox2.Text) > 59 Then
                errorcase = 1
                Me.TextBox2.ForeColor = Color.Red
            End If
            If CDec(Me.TextBox3.Text) > 59 Then
                Me.TextBox3.ForeColor = Color.Red
                errorcase = 1
            End If
            If CDec(Me.TextBox4.Text) > 23 Then
                errorcase = 1
                Me.TextBox4.ForeColor = Color.Red
            End If
            If CDec(Me.TextBox5.Text) > 59 Then
                errorcase = 1
                Me.TextBox5.ForeColor = Color.Red
            End If
            If CDec(Me.TextBox6.Text) > 59 Then
                errorcase = 1
                Me.TextBox6.ForeColor = Color.Red
            End If
        End If
        ' Every failure ends at this single message, and the red boxes show which fields caused
        ' it, except for empty ones.
        If errorcase = 1 Then
            MsgBox("Error in input data, please correct", vbExclamation)
            Exit Sub


        End If
        ' Colours go back to black only after every check passes, so a box that turned red on an
        ' earlier failed click stays red until a click succeeds.
        Me.Text1.ForeColor = Color.Black
        Me.Text2.ForeColor = Color.Black
        Me.Text3.ForeColor = Color.Black
        Me.Text4.ForeColor = Color.Black
        Me.Text5.ForeColor = Color.Black
        Me.Text6.ForeColor = Color.Black
        Me.Text7.ForeColor = Color.Black
        Me.Text8.ForeColor = Color.Black
        Me.Text9.ForeColor = Color.Black
        Me.Text10.ForeColor = Color.Black
        Me.Text11.ForeColor = Color.Black
        Me.Text12.ForeColor = Color.Black
        Me.TextBox1.ForeColor = Color.Black
        Me.TextBox2.ForeColor = Color.Black
        Me.TextBox3.ForeColor = Color.Black
        Me.TextBox4.ForeColor = Color.Black
        Me.TextBox5.ForeColor = Color.Black
        Me.TextBox6.ForeColor = Color.Black


        ' DriveInfo supplies the drive type and the root name, such as "E:\", used below to match
        ' WMI logical disks to a removable drive.
        Dim drives() As DriveInfo = DriveInfo.GetDrives()
        Dim drive As DriveInfo

        ' Every physical disk is listed through WMI and compared by caption, and unitdescription
        ' stays "none" unless a match leads all the way to a removable drive.
        Dim searcher As New System.Management.ManagementObjectSearcher("root\CIMV2", _
        "SELECT * FROM Win32_DiskDrive")

        For Each queryObj As ManagementObject In searcher.Get()


            ' Only a disk whose Caption equals this exact string is used.
            If queryObj("Caption") = "Anyka MMC card USB Device" Then
                ' Only a removable drive on one of this disk's own partitions is taken, so another
                ' USB stick is never written to or ejected.
                For Each partition As ManagementObject In queryObj.GetRelated("Win32_DiskPartition")
                    For Each logicaldisk As ManagementObject In partition.GetRelated("Win32_LogicalDisk")
                        For Each drive In drives
                            ' WMI names a logical disk like "E:" while DriveInfo.Name is "E:\", so
                            ' a backslash is added before comparing. If more than one drive
                            ' matches, the last one seen wins.
                            If drive.DriveType = DriveType.Removable And drive.Name = logicaldisk("Name") & "\" Then
                                unitdescription = drive.Name


                            End If
                        Next
                    Next
                Next

            End If
        Next
        'Haves the unit connected
        If unitdescription = "none" Then
            MsgBox("Device not detected", vbExclamation)
            Exit Sub
        End If

        Dim paramsfilename As String
        ' unitdescription ends in a backslash, so "E:\" gives "E:\params.txt" at the root of the
        ' device.
        paramsfilename = unitdescription & "params.txt"
        Dim writefile As StreamWriter
        ' False means the file is overwritten, so any earlier params.txt is replaced rather than
        ' appended to.
        writefile = My.Computer.FileSystem.OpenTextFileWriter(paramsfilename, False)

        'write mode
        If Option6.Checked Then
            ' Each radio group adds one code digit, and a group with no checked button adds
            ' nothing, which leaves an empty field between two dashes. Here the mode is 0-3 from
            ' Option6 to Option9.
            stringparam = "0"
        End If
        If Option7.Checked Then
            stringparam = "1"

        End If
        If Option8.Checked Then
            stringparam = "2"
        End If
        If Option9.Checked Then
            stringparam = "3"
        End If
        stringparam = stringparam & "-"
        'Format
        If Option10.Checked Then
            stringparam = stringparam & "1"
        End If
        If Option11.Checked Then
            stringparam = stringparam & "0"

        End If
        stringparam = stringparam & "-"
        ' Unless Option1 is checked, the date and time are taken from Text1-Text6 exactly as
        ' typed, with no zero padding, so a month typed as "3" is written as "3". With Option1
        ' checked, the current clock is used and each part below 10 is padded to two digits.
        If Option1.Checked <> True Then
            stringparam = stringparam & Text1.Text & "-"
            stringparam = stringparam & Text2.Text & "-"
            stringparam = stringparam & Text3.Text & "-"
            stringparam = stringparam & Text4.Text & "-"
            stringparam = stringparam & Text5.Text & "-"
            stringparam = stringparam & Text6.Text & "-"

        Else
            ' For a clock reading of hour 9, minute 5, second 30, this branch writes "09-05-30-"
            ' after the date parts.
            stringparam = stringparam & Year(Now) & "-"
            If Month(Now) < 10 Then
                stringparam = stringparam & "0"
            End If
            stringparam = stringparam & Month(Now) & "-"
            If Now.Day() < 10 Then
                stringparam = stringparam & "0"
            End If
            stringparam = stringparam & Now.Day() & "-"
            If Hour(Now) < 10 Then
                stringparam = stringparam & "0"
            End If
            stringparam = stringparam & Hour(Now) & "-"
            If Minute(Now) < 10 Then
                stringparam = stringparam & "0"
            End If
            stringparam = stringparam & Minute(Now) & "-"
            If Second(Now) < 10 Then
                stringparam = stringparam & "0"
            End If
            stringparam = stringparam & Second(Now) & "-"
        End If

        'temp 
        If Option17.Checked Then
            stringparam = stringparam & "0"
        End If
        If Option18.Checked Then
            stringparam = stringparam & "1"
        End If
        stringparam = stringparam & "-"
        'light
        If Option19.Checked Then
            stringparam = stringparam & "1"
        End If
        If Option20.Checked Then
            stringparam = stringparam & "0"
        End If
        stringparam = stringparam & "-"

        'anti-flicker
        If Option15.Checked Then
            stringparam = stringparam & "0"

        End If
        If Option16.Checked Then
            stringparam = stringparam & "1"
        End If
        ' A fixed field of 0 is always inserted after the anti-flicker digit, whatever options are
        ' chosen.
        stringparam = stringparam & "-" & "0" & "-"
        'anti-flicker frequency
        If Option12.Checked Then
            stringparam = stringparam & "0"

        End If
        If Option13.Checked Then
            stringparam = stringparam & "2"
        End If
        If Option14.Checked Then
            stringparam = stringparam & "5"
        End If
        stringparam = stringparam & "-"

        ' Option3 to Option5 give codes 0-2, and Option5 is the button whose handler enables the
        ' Text7-Text12 time boxes.
        If Option3.Checked Then
            stringparam = stringparam & "0"

        End If
        If Option4.Checked Then
            stringparam = stringparam & "1"
        End If
        If Option5.Checked Then
            stringparam = stringparam & "2"
        End If
        stringparam = stringparam & "-"
        'starting time
        If (Me.Text7.Text < 10 And Len(Me.Text7.Text)) = 1 Then
            stringparam = stringparam & "0"
        End If
        stringparam = stringparam & Me.Text7.Text & "-"
        If (Me.Text8.Text < 10 And Len(Me.Text8.Text)) = 1 Then
            stringparam = stringparam & "0"
        End If
        stringparam = stringparam & Me.Text8.Text & "-"

        If (Me.Text9.Text < 10 And Len(Me.Text9.Text)) = 1 Then
            stringparam = stringparam & "0"
        End If
        stringparam = stringparam & Me.Text9.Text & "-"
        'ending time
        If Me.Text10.Text < 10 And Len(Me.Text10.Text) = 1 Then
            stringparam = stringparam & "0"
        End If
        stringparam = stringparam & Me.Text10.Text & "-"
        If Me.Text11.Text < 10 And Len(Me.Text11.Text) = 1 Then
            stringparam = stringparam & "0"
        End If
        stringparam = stringparam & Me.Text11.Text & "-"
        If Me.Text12.Text < 10 And Len(Me.Text12.Text) = 1 Then
            stringparam = stringparam & "0"
        End If
        ' The end-time seconds close this group with no trailing dash, and the dash before the
        ' next field is added on its own below.
        stringparam = stringparam & Me.Text12.Text
        'Recording quality    
        stringparam = stringparam & "-"
        ' RadioButton1 gives code 0 and, through its handler, also disables TextBox1-TextBox6, yet
        ' those boxes are still validated and written below.
        If RadioButton1.Checked Then
            stringparam = stringparam & "0"
        End If
        If RadioButton2.Checked Then
            stringparam = stringparam & "1"
        End If

        'time interval
        stringparam = stringparam & "-"
        'starting time
        If (Me.TextBox1.Text < 10 And Len(Me.TextBox1.Text)) = 1 Then
            stringparam = stringparam & "0"
        End If
        stringparam = stringparam & Me.TextBox1.Text & "-"
        If (Me.TextBox2.Text < 10 And Len(Me.TextBox2.Text)) = 1 Then
            stringparam = stringparam & "0"
        End If
        stringparam = stringparam & Me.TextBox2.Text & "-"

        If (Me.TextBox3.Text < 10 And Len(Me.TextBox3.Text)) = 1 Then
            stringparam = stringparam & "0"
        End If
        stringparam = stringparam & Me.TextBox3.Text & "-"
        'ending time
        If Me.TextBox4.Text < 10 And Len(Me.TextBox4.Text) = 1 Then
            stringparam = stringparam & "0"
        End If
        stringparam = stringparam & Me.TextBox4.Text & "-"
        If Me.TextBox5.Text < 10 And Len(Me.TextBox5.Text) = 1 Then
            stringparam = stringparam & "0"
        End If
        stringparam = stringparam & Me.TextBox5.Text & "-"
        If Me.TextBox6.Text < 10 And Len(Me.TextBox6.Text) = 1 Then
            stringparam = stringparam & "0"
        End If
        stringparam = stringparam & Me.TextBox6.Text
        'enabled
        stringparam = stringparam & "-"
        ' The last field has no trailing dash, and WriteLine ends the line.
        If RadioButton3.Checked Then
            stringparam = stringparam & "1"
        End If
        If RadioButton4.Checked Then
            stringparam = stringparam & "0 "
        End If


        writefile.WriteLine(stringparam)
        ' The writer is closed before ejecting, so the data is flushed and the file no longer
        ' holds the volume open when EjectUSB tries to open it.
        writefile.Close()
        ' Only the first character of "E:\" is passed, and EjectUSB adds the device prefix and the
        ' colon.
        EjectUSB(unitdescription.Chars(0))

        ' SleepFor spins for two seconds on the UI thread before the success message, and the
        ' window does not respond during that time.
        SleepFor(2)
        MsgBox("Parameters saved succesfully!")
        ' The program closes after one successful save.
        Application.Exit()


    End Sub

    ''' <summary>
    ''' Disables the six TextBox interval boxes while RadioButton1 is checked and enables them
    ''' otherwise. This only affects input: Button1_Click still checks these boxes and writes their
    ''' values.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged() Handles RadioButton1.CheckedChanged
        If Me.RadioButton1.Checked = True Then
            Me.TextBox1.Enabled = False
            Me.TextBox2.Enabled = False
            Me.TextBox3.Enabled = False
            Me.TextBox6.Enabled = False
            Me.TextBox5.Enabled = False
            Me.TextBox4.Enabled = False
        Else
            Me.TextBox1.Enabled = True
            Me.TextBox2.Enabled = True
            Me.TextBox3.Enabled = True
            Me.TextBox6.Enabled = True
            Me.TextBox5.Enabled = True
            Me.TextBox4.Enabled = True

        End If
    End Sub

    ''' <summary>
    ''' Option2 decides whether the date and time boxes Text1-Text6 can be edited. Button1_Click
    ''' chooses between those boxes and the clock by Option1, not by Option2.
    ''' </summary>
    Private Sub Option2_CheckedChanged() Handles Option2.CheckedChanged
        If Me.Option2.Checked = True Then
            Me.Text1.Enabled = True
            Me.Text2.Enabled = True
            Me.Text3.Enabled = True
            Me.Text4.Enabled = True
            Me.Text5.Enabled = True
            Me.Text6.Enabled = True
        Else
            Me.Text1.Enabled = False
            Me.Text2.Enabled = False
            Me.Text3.Enabled = False
            Me.Text4.Enabled = False
            Me.Text5.Enabled = False
            Me.Text6.Enabled = False

        End If
    End Sub

    ''' <summary>
    ''' Option5 makes the two time triples in Text7-Text12 editable, and leaving Option5 disables
    ''' them.
    ''' </summary>
    Private Sub Option5_CheckedChanged() Handles Option5.CheckedChanged
        If Me.Option5.Checked = True Then
            Me.Text7.Enabled = True
            Me.Text8.Enabled = True
            Me.Text9.Enabled = True
            Me.Text10.Enabled = True
            Me.Text11.Enabled = True
            Me.Text12.Enabled = True
        Else
            Me.Text7.Enabled = False
            Me.Text8.Enabled = False
            Me.Text9.Enabled = False
            Me.Text10.Enabled = False
            Me.Text11.Enabled = False
            Me.Text12.Enabled = False

        End If
    End Sub

    ''' <summary>
    ''' Waits by reading the clock over and over until the given number of seconds has passed,
    ''' keeping the calling thread busy. No window messages are processed while it runs, so the form
    ''' does not repaint.
    ''' </summary>
    Public Sub SleepFor(ByVal Seconds As Double)
        Dim dateEnd As Date = DateAdd("s", Seconds, Now)
        Do

        Loop While Now < dateEnd
    End Sub

    ''' <summary>
    ''' Refreshes the clock label on each tick, using the default text form of Now. The tick
    ''' interval comes from the timer's own settings.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Label1.Text = "Now is: " & Now
    End Sub

    ''' <summary>
    ''' On load, prints each physical disk's WMI caption and serial number to the console, which
    ''' shows the caption strings that Button1_Click compares against. Only ManagementException is
    ''' caught; its message is shown in a box and the form still opens.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Try

            Dim searcher As ManagementObjectSearcher = New ManagementObjectSearcher("root\CIMV2", _
                    "SELECT * FROM Win32_DiskDrive")

            For Each queryObj As ManagementObject In searcher.Get()

                Console.WriteLine("Caption: {0}", queryObj("Caption"))

                ' The label reads VolumeSerialNumber, but the value printed is the disk's
                ' SerialNumber property.
                Console.WriteLine("VolumeSerialNumber: {0}", queryObj("SerialNumber"))
            Next

        Catch err As ManagementException

            MessageBox.Show("An error occurred while querying for WMI data: " & err.Message)

        End Try
    End Sub
End Class
