' Each test writes its day files into a temporary device folder, sets FilePath and shows
' frmAlarm with its DeviceName, as the start does.
Public Class frmAlarmTests
    ''' <summary>
    ''' Takes date stamps and file contents in pairs, writes each pair as Dev1_&lt;stamp&gt;.txt in
    ''' a fresh random temp folder so tests share no files, then sets FilePath and DeviceName the
    ''' way Main does before showing the form.
    ''' </summary>
    Private Function OpenDevice(ByVal ParamArray days() As String) As frmAlarm
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(Path.Combine(folder, "Dev1"))
        ' Steps by two, so an odd number of arguments makes days(i + 1) throw; with no arguments
        ' the device folder stays empty.
        For i As Integer = 0 To days.Length - 1 Step 2
            File.WriteAllText(Path.Combine(folder, "Dev1", "Dev1_" & days(i) & ".txt"), days(i + 1))
        Next

        FilePath = folder
        Dim frm As New frmAlarm
        frm.DeviceName = "Dev1"
        frm.Show()
        Return frm
    End Function

    ''' <summary>
    ''' OnClick is protected on Control, so reflection raises the Click event the way a user click
    ''' would, without needing a message loop.
    ''' </summary>
    Private Sub Click(ByVal pic As PictureBox)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(pic, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Joins each item's text and its first sub-item with "|", so one array assert covers a whole
    ''' row; the time text carries a leading space.
    ''' </summary>
    Private Function Rows(ByVal frm As frmAlarm) As String()
        Return frm.lsvAlarm.Items.Cast(Of ListViewItem)().Select(Function(it) it.Text & "|" & it.SubItems(1).Text).ToArray()
    End Function

    <Fact>
    Public Sub OpensTheNewestDayOfTheDevice()
        ' The files are written out of date order, and only the newest day, the 14th, holds a data
        ' line.
        Using frm = OpenDevice("2026_12_14", "10:00:00;6;1;30", "2026_12_09", "", "2026_12_13", "")
            Assert.Equal("Dev1", frm.Text)
            ' The expected day name comes from ToString("dddd"), so the assert follows the current
            ' culture.
            Assert.Equal(New Date(2026, 12, 14).ToString("dddd"), frm.lblDay.Text)
            Assert.Equal("14-12-2026", frm.lblDate.Text)
            Assert.Equal({" 10:00:00|30°C"}, Rows(frm))
        End Using

        ' A device folder with no day file yet opens empty and loads to its end, where the width
        ' is set; stepping back stays there.
        Using frm = OpenDevice()
            Assert.Equal(230, frm.Width)
            Click(frm.picBack)
            Assert.Empty(frm.lsvAlarm.Items)
            Assert.True(frm.lblNoData.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub ShowsTheDaysAlarmsAndSkipsOtherLines()
        ' The kind 9 line, the line with a non-numeric third field and the three-field line must
        ' be dropped; the rest stay in file order.
        Using frm = OpenDevice("2026_12_14", "08:00:00;8;1;1057" & vbLf & "09:00:00;6;0;21" & vbLf & "10:00:00;7;1;80" & vbLf &
                               "10:30:00;9;1;5" & vbLf & "11:00:00;6;x;20" & vbLf & "11:30:00;7;1" & vbLf & "12:00:00;8;0;0")
            Assert.Equal({" 08:00:00|XYZ: [1,1,1]", " 09:00:00|21°C", " 10:00:00|80%", " 12:00:00|XYZ: [0,0,0]"}, Rows(frm))
            Dim items = frm.lsvAlarm.Items
            ' Kind 8 gets image 1 with third field 1 and image 0 with third field 0.
            Assert.Equal({1, 2, 5, 0}, items.Cast(Of ListViewItem)().Select(Function(it) it.ImageIndex).ToArray())
            Assert.Equal(Color.Red, items(0).SubItems(1).ForeColor)
            Assert.Equal(Color.FromArgb(15, 190, 165), items(2).ForeColor)
            Assert.Equal(items(1).ListView.ForeColor, items(1).ForeColor)
            Assert.False(frm.lblNoData.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub ShowsTheNoDataLabelForADayWithoutAlarms()
        ' A day whose lines are all dropped counts as having no alarms.
        Using frm = OpenDevice("2026_12_14", "10:30:00;9;1;5" & vbLf & "bad line")
            Assert.Empty(frm.lsvAlarm.Items)
            Assert.True(frm.lblNoData.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub StepsBetweenDaysAndStopsAtTheEnds()
        ' Back from the 14th reaches the 13th, two more Backs stop at the 12th, and three Nexts
        ' stop at the 14th.
        Using frm = OpenDevice("2026_12_12", "", "2026_12_13", "07:00:00;6;1;25", "2026_12_14", "")
            Click(frm.picBack)
            Assert.Equal("13-12-2026", frm.lblDate.Text)
            Assert.Equal(New Date(2026, 12, 13).ToString("dddd"), frm.lblDay.Text)
            Assert.Equal({" 07:00:00|25°C"}, Rows(frm))
            Click(frm.picBack)
            Click(frm.picBack)
            Assert.Equal("12-12-2026", frm.lblDate.Text)
            Click(frm.picNext)
            Click(frm.picNext)
            Click(frm.picNext)
            Assert.Equal("14-12-2026", frm.lblDate.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TitleAndListFollowTheWindowSize()
        Using frm = OpenDevice("2026_12_14", "")
            ' The title spans the full width, and the list is 6 narrower and 32 shorter than the
            ' space below the title.
            frm.Size = New Size(400, 500)
            Assert.Equal(400, frm.pnlTitle.Width)
            Assert.Equal(394, frm.lsvAlarm.Width)
            Assert.Equal(500 - frm.pnlTitle.Height - 32, frm.lsvAlarm.Height)
        End Using
    End Sub

    <Fact>
    Public Sub DecodesUnknownAndNegativePositions()
        Using frm = OpenDevice("2026_12_14", "08:00:00;8;1;32768" & vbLf & "09:00:00;8;1;30800")
            Assert.Equal({" 08:00:00|XYZ: [?,?,?]", " 09:00:00|XYZ: [-1,2,-15]"}, Rows(frm))
        End Using
    End Sub
End Class
