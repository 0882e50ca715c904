' Records fixed-disk capacity as CSV text. SpaceChk walks the FileSystemObject drive collection,
' keeps only fixed drives, and fills its two ByRef arguments in parallel: a header naming three
' columns per drive, and a data row holding total GB, free GB and percent used, prefixed with date
' and time. FileWrite then appends that row to a file, writing the header first only when the file
' is new. Callers should pass SpaceChk's outputs to FileWrite unchanged so the columns stay
' aligned.
Imports System.IO
Namespace Garsazo.Miredex.HardDisk
Public Class SpaceCapacity
    '盘符  磁盘空间   2つの引数を使用して下さい
    '返回值用
    'strAllDriveLetter   所有的正规盘符  所有の正規ド
    'strDiskSpace  磁盘空间 DAY , TIME , DRIVELETTER(Total),(Free),(%) + ","＋  全体, 空き容量 ,使用率と時間を返す
    '変数初始化
    Sub SpaceChk(ByRef strAllDriveLetter, ByRef strDiskSpace)
        ' DriveMember first holds the FileSystemObject and is then reused as the loop variable;
        ' the Drives collection is taken from it once, before the loop starts.
        Dim DriveMember
        Dim strDriveLetter = ""
        Dim dblTotalSize, dblFreeSpace, dblUsedPer As Double

        Dim intDriveType As Integer = 0
        Dim intDriveCount As Integer = 1


        dblTotalSize = 0
        dblFreeSpace = 0
        dblUsedPer = 0

        strAllDriveLetter = ""
        strDiskSpace = ""

        'FileSystemObject的生成
        DriveMember = CreateObject("Scripting.FileSystemObject")

        '驱动器全体的循环
        For Each DriveMember In DriveMember.Drives

            intDriveType = DriveMember.DriveType

            '固定硬盘只有正确
            If intDriveType = 2 Then
                '驱动器名称
                strDriveLetter = DriveMember.DriveLetter()
                '驱动器总容量(GB单位) 2桁
                dblTotalSize = FormatNumber((DriveMember.TotalSize / 1073741824), 2)
                '驱动器可用磁盘空间(GB单位) 2桁
                dblFreeSpace = FormatNumber((DriveMember.FreeSpace / 1073741824), 2)
                'Driveの使用率％  2桁で返す
                dblUsedPer = FormatNumber(((dblTotalSize - dblFreeSpace) / dblTotalSize * 100), 2)

                If intDriveCount = 1 Then
                    '返回值
                    'strAllDriveLetter   所有的正规盘符  所有の正規ド

                    strAllDriveLetter = "DAY,TIME," + strDriveLetter + "(Total)," + strDriveLetter + "(Free)," + strDriveLetter + "(%)"
                    '返回值2 
                    strDiskSpace = dblTotalSize.ToString(Globalization.CultureInfo.InvariantCulture) + "," + dblFreeSpace.ToString(Globalization.CultureInfo.InvariantCulture) + "," + dblUsedPer.ToString(Globalization.CultureInfo.InvariantCulture)
                Else
                    strAllDriveLetter = strAllDriveLetter & "," & strDriveLetter & "(Total)," & strDriveLetter & "(Free)," & strDriveLetter & "(%)"
                    strDiskSpace = strDiskSpace & "," & dblTotalSize.ToString(Globalization.CultureInfo.InvariantCulture) & "," & dblFreeSpace.ToString(Globalization.CultureInfo.InvariantCulture) & "," & dblUsedPer.ToString(Globalization.CultureInfo.InvariantCulture)
                End If

                ' Doubling only makes the count differ from 1 after the first fixed drive, so
                ' every later drive takes the comma-prefixed branch.
                intDriveCount = intDriveCount + intDriveCount

            End If
        Next
        ' Adding 100 and dropping the first character pads the value to two digits: hour 9 becomes
        ' "109", then "09". The date is formatted in the current culture.
        strDiskSpace = System.DateTime.Today & "," & Mid(100 + Hour(Now()), 2) & ":" & Mid(100 + Minute(Now()), 2) & "," & strDiskSpace

    End Sub

    Sub FileWrite(ByVal strAllDriveLetter, ByVal strDiskSpace, ByVal strPath, ByVal strFileName)
        Dim fileNum As Integer
        Dim strLineValue As String

        ' The path and file name are joined without a separator, so strPath must already end with
        ' one.
        strLineValue = strPath & strFileName

        If System.IO.Directory.Exists(strPath) = False Then
            System.IO.Directory.CreateDirectory(strPath) '指定しているフォルダの作成行
        End If

        fileNum = FreeFile()

        ' The header is written only when the file is created, so an existing file keeps its
        ' original header even if the set of drives changes.
        If System.IO.File.Exists(strLineValue) = False Then
            '何もファイルが無い時
            FileOpen(fileNum, strLineValue, OpenMode.Append, OpenAccess.Write)
            PrintLine(fileNum, strAllDriveLetter)
        Else
            '既存ファイル有り
            FileOpen(fileNum, strLineValue, OpenMode.Append, OpenAccess.Write)
        End If

        PrintLine(fileNum, strDiskSpace)

        FileClose(fileNum)

    End Sub
    
End Class



End Namespace
