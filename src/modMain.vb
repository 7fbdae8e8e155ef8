Module modMain
    ' Folder that holds one sub-folder of day files per device.
    Public FilePath As String

    ' Start: normeLix <folder of device logs> <device name>
    Sub Main(ByVal args() As String)
        FilePath = args(0)

        Dim frm As New frmAlarm
        frm.DeviceName = args(1)
        Application.Run(frm)
    End Sub
End Module
