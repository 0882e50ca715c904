' Shows monthly CSV logs of disk space in the grid Dgv, one file per machine and month under a
' "disk" folder beside the executable. The run button calls AkiDisk, whose SpaceCapacity object
' fills a drive-letter string and writes the current month's file, and then DataBindCsv loads that
' file. The arrow buttons step the month held in LblMonth by one and reload only when that month's
' file exists. Started with "/d", the form writes the file and closes. strPath and strFileName are
' fixed when the form is created, while strFullPath is overwritten by several handlers.
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Reflection
Imports Miredex.Garsazo.Miredex.HardDisk

Public Class Form1

    Dim strPath As String = Path.GetDirectoryName(Assembly.GetEntryAssembly.Location) & "\disk\"
    ''' <summary>
    ''' Adding 100 before taking Mid from position 2 pads the month to two digits: month 3 gives
    ''' 103, then "03".
    ''' </summary>
    Dim strFileName As String = Environment.MachineName & "_" & Year(Now) & Microsoft.VisualBasic.Mid(100 + Month(Now), 2) & ".csv"
    Dim strFullPath As String = strPath & strFileName
    Dim datMonth As Date = Now

    Private Sub BtRunNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtRunNow.Click
        Dim strAllDriveLetter As String = ""
        AkiDisk(strAllDriveLetter)
        ' Resets strFullPath, which the arrow buttons may have pointed at another month.
        strFullPath = strPath & strFileName
        If File.Exists(strFullPath) = False Then
            MessageBox.Show("ファイル出力に失敗しました。ファイルが見つかりません。", "エラー")
        Else
            ' Passes the drive letters just gathered so the grid can gain columns for drives that
            ' the file's header lacks.
            DataBindCsv(strPath, strFileName, strAllDriveLetter)
            LblMonth.Text = datMonth
        End If
    End Sub

    Private Sub バージョン情報ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles バージョン情報ToolStripMenuItem1.Click
        AboutMiredex.Show()
    End Sub

    Private Sub 終了ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 終了ToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub BtEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtEnd.Click
        Me.Close()
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Matches only when the whole argument string is exactly "/d".
        If Microsoft.VisualBasic.Command() = "/d" Then
            DosDisk()
        End If
        LblMonth.Text = datMonth
        If File.Exists(strFullPath) Then
            DataBindCsv(strPath, strFileName, "")
        End If
    End Sub

    Private Sub BtnRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRight.Click
        Dim intMonth As Integer = 1
        Dim strNewMonth As String

        ' Parses the label text back into a Date, so the text written there must stay readable as
        ' a date.
        Dim datOldMonth As Date = LblMonth.Text

        Dim strNewCsv As String = ""
        strNewMonth = DateAdd(DateInterval.Month, intMonth, datOldMonth)
        strNewCsv = Environment.MachineName & "_" & Year(strNewMonth) & Microsoft.VisualBasic.Mid(100 + Month(strNewMonth), 2) & ".csv"
        strFullPath = strPath & strNewCsv

        ' When no file exists the label is left unchanged, so the next click starts again from the
        ' same month.
        If File.Exists(strFullPath) Then
            DataBindCsv(strPath, strNewCsv, "")
            LblMonth.Text = strNewMonth
        End If

    End Sub

    Private Sub BtnLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLeft.Click
        Dim intMonth As Integer = -1
        Dim strNewMonth As String

        Dim datOldMonth As Date = LblMonth.Text

        Dim strNewCsv As String = ""
        strNewMonth = DateAdd(DateInterval.Month, intMonth, datOldMonth)
        strNewCsv = Environment.MachineName & "_" & Year(strNewMonth) & Microsoft.VisualBasic.Mid(100 + Month(strNewMonth), 2) & ".csv"
        strFullPath = strPath & strNewCsv

        If File.Exists(strFullPath) Then
            DataBindCsv(strPath, strNewCsv, "")
            LblMonth.Text = strNewMonth
        End If

    End Sub

    ''' <summary>
    ''' strAllDriveLetter is ByRef, so the string SpaceChk fills reaches BtRunNow_Click.
    ''' </summary>
    Sub AkiDisk(ByRef strAllDriveLetter)
        Dim strRetStr As String = ""
        Dim spaceChk As New SpaceCapacity
        spaceChk.SpaceChk(strAllDriveLetter, strRetStr)
        spaceChk.FileWrite(strAllDriveLetter, strRetStr, strPath, strFileName)
    End Sub

    Sub DosDisk()
        ' The drive-letter string is not used afterwards, because the form closes.
        AkiDisk("")
        Me.Close()
    End Sub

    ''' <summary>
    ''' The parameters hide the fields of the same names.
    ''' </summary>
    Sub DataBindCsv(ByVal strPath, ByVal strFileName, ByVal strAllDriveLetter)

        Dim i As Integer 'ForNext用
        Dim strAryFirstLine As String = ""  'csvから第一行を取得　
        Dim strcsv() As String  'csv全行取得用

        Try
            strcsv = System.IO.File.ReadAllLines(strPath & strFileName, System.Text.Encoding.GetEncoding("Shift_JIS"))
            '１行ずつ格納

            strAryFirstLine = strcsv(0)
        Catch ex As Exception
            MessageBox.Show("ファイル出力に失敗しました。ファイルが見つかりません。", "エラー")
            Exit Sub
        End Try

        Dim intLastLine As Integer = strcsv.Length - 1 '最終行

        Dim AryLogicalDrivesColumnAll As Array  'Diskの列数

        Dim resultFirst As Integer

        '全行 ARL:64
        Dim resultAll As Integer = System.Text.RegularExpressions.Regex.Matches(strAryFirstLine, ",").Count()
        resultFirst = 0

        'DataGridViewへDT格納
        Dim MyDt As New DataTable

        AryLogicalDrivesColumnAll = Nothing

        Dim resultOne As Integer = 0

        If String.IsNullOrEmpty(strAllDriveLetter) = False Then

            resultOne = System.Text.RegularExpressions.Regex.Matches(strAllDriveLetter, ",").Count()

            ' Uses the header with more fields. If the current drive string has more commas than
            ' the file's first line, its names become the columns and resultAll is raised to
            ' match.
            If resultAll = resultOne Then
                AryLogicalDrivesColumnAll = Microsoft.VisualBasic.Split(strcsv(0), ",")

            ElseIf resultAll < resultOne Then
                AryLogicalDrivesColumnAll = Microsoft.VisualBasic.Split(strAllDriveLetter, ",")
                resultAll = System.Text.RegularExpressions.Regex.Matches(strAllDriveLetter, ",").Count()

            Else
                AryLogicalDrivesColumnAll = Microsoft.VisualBasic.Split(strcsv(0), ",")

            End If
        Else
            AryLogicalDrivesColumnAll = Microsoft.VisualBasic.Split(strcsv(0), ",")
        End If

        Try
            ' A duplicate or missing header name throws here, which leaves only the columns added
            ' so far.
            For resultFirst = 0 To resultAll
                MyDt.Columns.Add(AryLogicalDrivesColumnAll(resultFirst), System.Type.GetType("System.String"))
            Next resultFirst
        Catch ex As Exception
            MsgBox("不正な行がありました。", , "エラー")
        End Try

        ' An exception from any row stops the loop with a message; rows already added still show.
        Try
            Dim dsrow As DataRow  '行の宣言
            For i = 1 To intLastLine
                dsrow = MyDt.NewRow()
                ' A line with more fields than there are columns throws. A line with fewer fields
                ' leaves the remaining cells empty.
                dsrow.ItemArray = Microsoft.VisualBasic.Split(strcsv(i), ",")
                MyDt.Rows.Add(dsrow)
            Next i
        Catch ex As Exception
            MsgBox("不正な行がありました。", , "エラー")
        End Try

        ' The grid binds to the table even after either error, so it shows whatever was loaded.
        Dgv.DataSource = MyDt

    End Sub

End Class
