' Shows the alarm history of one device, with one file per day in a folder named after the device
' under FilePath. On load, the files are sorted and the last one is opened. The back and next
' buttons move fileIndex through that sorted array. Each move sets the day and date labels from
' the file name, then readData refills the list from that file's semicolon-separated lines.
Imports System.IO

Public Class frmAlarm
    Public DeviceName As String
    ''' <summary>
    ''' Set once in Load; picBack_Click and picNext_Click use it with fileIndex, which must always
    ''' be a valid index into it whenever it is 0 or more.
    ''' </summary>
    Private Files() As String
    Private fileIndex As Integer

    ' Kolory wiersza:
    '
    Dim RowColor1 = Color.White
    ''' <summary>
    ''' AddRow alternates these two backgrounds, starting with RowColor1 because RowColorSelect
    ''' begins False and is flipped before use.
    ''' </summary>
    Dim RowColor2 = Color.FromArgb(206, 241, 237)
    Dim RowColorSelect As Boolean
    Dim RowNumber As Integer
    Dim NoData As Boolean

    Private Sub frmAlarm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Ustawienie kolorów
        '
        Me.Text = DeviceName

        pnlTitle.BackColor = Color.FromArgb(51, 56, 60)
        lblDay.BackColor = Color.FromArgb(206, 241, 237)
        lblDate.BackColor = Color.FromArgb(206, 241, 237)

        picBack.BackColor = Color.FromArgb(27, 198, 180)
        picNext.BackColor = Color.FromArgb(27, 198, 180)

        lsvAlarm.GridLines = True

        ' Otwarcie ostatniego pliku:
        '
        Files = Directory.GetFiles(FilePath & "\" & DeviceName)
        ' Sorting by full path orders the day files by name, so stepping fileIndex down or up
        ' moves to the previous or next file.
        Array.Sort(Files)
        ' The window opens on the newest file. An empty directory gives -1, and no day is read.
        fileIndex = Files.Length - 1

        If fileIndex >= 0 Then
            Dim tm As Date = getDate(Files(fileIndex))
            lblDay.Text = tm.ToString("dddd")
            lblDate.Text = tm.ToString("dd-MM-yyyy")

            readData(Files(fileIndex))
        End If

        Me.Width = 230
        ' Centres the "no data" label in the fixed 230-pixel width.
        lblNoData.Left = (Me.Width - lblNoData.Width) / 2
    End Sub

    Private Function getDate(ByVal file As String) As Date
        Dim SplitVal() As String

        ' Takes the 10 characters that end 4 before the end of the path and splits them on "_"
        ' into year, month and day, so names must end in a yyyy_MM_dd part followed by a
        ' 4-character suffix.
        SplitVal = Split(file.Substring(file.Length - 14, 10), "_")

        Return New Date(CInt(Val(SplitVal(0))), CInt(Val(SplitVal(1))), CInt(Val(SplitVal(2))))


    End Function

    Private Sub frmAlarm_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        pnlTitle.Width = Me.Width
        lsvAlarm.Width = Me.Width - 6
        ' The list fills the window below the title panel; the 6 and 32 pixel offsets leave room
        ' for the border and caption.
        lsvAlarm.Height = Me.Height - pnlTitle.Height - 32
    End Sub

    Private Sub readData(ByVal file As String)
        Dim SR As StreamReader
        Dim s As String
        Dim Parameters() As String
        Dim lvItem As ListViewItem
        Dim tmTime As Date

        lsvAlarm.Items.Clear()
        NoData = True
        RowNumber = 0

        SR = New StreamReader(file)

        While True
            s = SR.ReadLine()

            If s Is Nothing Then Exit While

            ' A line needs at least four fields: time, record kind, alarm flag and value. Shorter
            ' lines are skipped.
            Parameters = s.Split({";"c})

            If Parameters.Length >= 4 Then
                ' A parse failure in any field drops only the rest of that line; a row already
                ' added for it stays.
                Try
                    tmTime = Date.Parse(Parameters(0))

                    ' Kind 8 carries a packed position, kind 6 a °C value and kind 7 a % value.
                    ' Any other kind is ignored and does not clear NoData.
                    If Parameters(1) = 8 Then
                        NoData = False

                        If Byte.Parse(Parameters(2)) > 0 Then
                            lvItem = lsvAlarm.Items.Add(" " & tmTime.ToString("HH:mm:ss"), 1)
                            lvItem.SubItems(0).ForeColor = Color.Red
                        Else
                            lvItem = lsvAlarm.Items.Add(" " & tmTime.ToString("HH:mm:ss"), 0)
                        End If

                        lvItem.SubItems.Add(PosToStr(UInteger.Parse(Parameters(3))))
                        lvItem.SubItems(1).ForeColor = lvItem.SubItems(0).ForeColor
                    End If

                    If Parameters(1) = 6 Then
                        NoData = False

                        If Byte.Parse(Parameters(2)) > 0 Then
                            lvItem = lsvAlarm.Items.Add(" " & tmTime.ToString("HH:mm:ss"), 3)
                            lvItem.SubItems(0).ForeColor = Color.DarkOrange
                        Else
                            lvItem = lsvAlarm.Items.Add(" " & tmTime.ToString("HH:mm:ss"), 2)
                        End If

                        lvItem.SubItems.Add(Parameters(3) & "°C")
                        lvItem.SubItems(1).ForeColor = lvItem.SubItems(0).ForeColor
                    End If

                    If Parameters(1) = 7 Then
                        NoData = False

                        If Byte.Parse(Parameters(2)) > 0 Then
                            lvItem = lsvAlarm.Items.Add(" " & tmTime.ToString("HH:mm:ss"), 5)
                            lvItem.SubItems(0).ForeColor = Color.FromArgb(15, 190, 165)
                        Else
                            lvItem = lsvAlarm.Items.Add(" " & tmTime.ToString("HH:mm:ss"), 4)
                        End If

                        lvItem.SubItems.Add(Parameters(3) & "%")
                        lvItem.SubItems(1).ForeColor = lvItem.SubItems(0).ForeColor
                    End If

                Catch ex As Exception
                End Try
            End If
        End While

        SR.Close()

        lblNoData.Visible = NoData
    End Sub

    Private Function PosToStr(ByVal pos As UInteger) As String
        Dim Pos1, Pos2, Pos3 As Integer
        Dim Ret As String

        ' Bit 15 marks the position as unknown. Otherwise bits 10–14, 5–9 and 0–4 hold X, Y and Z.
        If (pos And &H8000) <> 0 Then
            Ret = "XYZ: [?,?,?]"
        Else
            Pos1 = (pos >> 10) And &H1F
            ' A field with bit 4 set is negative after subtracting 31, so 16 becomes -15 and 31
            ' becomes 0. For example, pos 1118 gives fields 1, 2 and 30, so the text is "XYZ:
            ' [1,2,-1]".
            If Pos1 And &H10 Then
                Pos1 -= 31
            End If

            Ret = "XYZ: [" & Pos1.ToString()

            Pos2 = (pos >> 5) And &H1F
            If Pos2 And &H10 Then
                Pos2 -= 31
            End If

            Ret = Ret & "," & Pos2.ToString()

            Pos3 = pos And &H1F
            If Pos3 And &H10 Then
                Pos3 -= 31
            End If

            Ret = Ret & "," & Pos3.ToString() & "]"
        End If

        Return Ret
    End Function

    Private Sub AddRow(ByVal time As String, ByVal info As String)
        Dim tmpRow() As String
        Dim tmpItem As ListViewItem

        ' ReDim with 3 makes four cells: the running number, the time, the info, and an empty last
        ' cell.
        ReDim tmpRow(3)
        tmpRow(2) = info
        RowNumber += 1
        tmpRow(0) = RowNumber.ToString
        RowColorSelect = Not RowColorSelect
        tmpRow(1) = time
        tmpItem = New ListViewItem(tmpRow)
        If RowColorSelect Then
            tmpItem.BackColor = RowColor1
        Else
            tmpItem.BackColor = RowColor2
        End If
        lsvAlarm.Items.Add(tmpItem)
    End Sub

    Private Sub picBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picBack.Click
        ' The guard also covers an empty folder, where fileIndex is -1.
        If fileIndex <= 0 Then
            Return
        End If

        fileIndex -= 1
        Dim tm As Date = getDate(Files(fileIndex))
        lblDay.Text = tm.ToString("dddd")
        lblDate.Text = tm.ToString("dd-MM-yyyy")
        readData(Files(fileIndex))
    End Sub

    Private Sub picNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picNext.Click
        ' With no files both sides are -1, so this returns before indexing.
        If fileIndex = Files.Length - 1 Then
            Return
        End If

        fileIndex += 1
        Dim tm As Date = getDate(Files(fileIndex))
        lblDay.Text = tm.ToString("dddd")
        lblDate.Text = tm.ToString("dd-MM-yyyy")
        readData(Files(fileIndex))
    End Sub
End Class
