' Checks on load that a device is reachable through RAPI, ending the program if not, and otherwise
' connects. Continue compares the typed serial to a fixed value, creates two nested device
' folders, copies a local file into the inner one, and ends the program once the copy succeeds.
Imports OpenNETCF.Desktop.Communication

Public Class frmMain

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' One RAPI instance is shared by both handlers, and the Connect call made on load must come
    ''' before the folder and copy calls use it.
    ''' </summary>
    Dim device As New RAPI

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If device.DevicePresent = False Then
            MsgBox("You are not connected. You cannot install LectureRecord 2005 without being connected via ActiveSync", MsgBoxStyle.Exclamation, "Not Connected")
            End
        End If
        device.Connect()
    End Sub

    Private Sub cmdContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdContinue.Click
        ' A failing folder call is skipped (the folders may exist from an earlier install);
        ' a failed copy is reported and the window stays.
        On Error Resume Next
        If txtSerial.Text = "LRS-8371-9482MYX" Then
            ' The parent folder is made first because the second folder sits inside it.
            device.CreateDeviceDirectory("\Lecture")
            device.CreateDeviceDirectory("\Lecture\Datasudf")
            ' Any error left by the folder calls is dropped here, so the check below sees only the
            ' copy's result.
            Err.Clear()
            device.CopyFileToDevice("current1.wav", "Lecture\Datasudf\current1.wav", True)
            If Err.Number <> 0 Then
                MsgBox("The settings could not be copied to the device: " & Err.Description, MsgBoxStyle.Critical, "Not Copied")
                Exit Sub
            End If
            MsgBox("Settings copied to the device. To be able to use the program, you must install it. The Cabinet Files are found in the desktop under LectureInstallation. If you have any problems, please go to the LectureRecord product page on the BrideTix website and download the Help Files which contain a Step by Step how-to in the Installation", MsgBoxStyle.MsgBoxHelp, "Complete")
            End
        Else
            ' A wrong serial only shows this message and leaves the form open for another try.
            MsgBox("Incorrect Serial!", MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub cmdArm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub cmdQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdQuit.Click
        End
    End Sub
End Class
