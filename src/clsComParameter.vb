' Holds the program's shared settings as module globals, plus a helper class for dialogs, path
' handling and process control. The module's fields carry product strings, dialog titles and
' filters, the loaded data arrays and graph layout values, and other code reads and writes them
' directly. ComParam is one shared instance of the helper class. The dialog helpers hand back
' their result through a ByRef path and signal cancel by return value or by an empty path.
' CallFileOpenDialog also updates gStdDir, so the next open dialog starts in the last used folder,
' and the process helpers report failure as -1.
Imports System.Drawing.Drawing2D
Imports System.Collections.Generic
Imports System.IO

Public Module mocComParameter

    ' '' システムから読込みする値
    Public gToolTip_Help As Boolean
    Public gAppPath As String
    Public gStdDir As String

    ' Core
    Public gVersion_String As String = "等高線作成ソフトウェア Ver.1.20 [デモ版]"
    Public gSubTitle1_String As String = "Copyright (C) Contoso Co.Ltd. 2010"
    Public gSubTitle2_String As String = "問い合わせ：info@contoso.example"

    Public gForm_OkCancelFlag As Boolean = False    'OkCancelフォームのExit用
    Public gProtect_Flag As String = "NG"         'デモ版プロテクトフラグ
    Public gDemo_LastDate As String = "2009/03/03"  'デモ期間
    Public gDemo_Type As Integer = 0                    'デモタイプ

    ' ﾀﾞｲｱﾛｸﾞのｵｰﾌﾟﾝで使用する
    Public gOpenDlgTitle As String = "ファイルを指定してください。"
    Public gOpenDlgFormat As String = "DAT files (*.DAT)|*.dat|All files (*.*)|*.*"
    Public gOpenDlgFormat1 As String = "CSV files (*.CSV)|*.csv|All files (*.*)|*.*"

    '' 定数　＠＠＠＠＠＠＠＠＠＠＠＠＠＠＠＠＠＠＠＠＠＠＠＠
    Public DEF_GRAPH_IMAGEFILE As String = "\SAMPLE\"

    ''　変数　＠＠＠＠＠＠＠＠＠＠＠＠＠＠＠＠＠＠＠＠＠＠＠＠
    Public ComParam As New clsComParameter

    'データファイル
    Public gINPUT_DirPath As String = "\SAMPLE\sample_1.CSV"
    Public CONTOUR_Nc As Integer = 15
    Public gDATA_MaxCnt As Integer = 0
    Public gDATA_NpX As Integer = 0
    Public gDATA_NpY As Integer = 0
    ''' <summary>
    ''' These arrays are declared without bounds, so they stay Nothing until something ReDims them.
    ''' </summary>
    Public gDATA_X() As Double
    Public gDATA_Y() As Double
    Public gDATA_D() As Double

    Public gGraph_Title1 As String = "Contour plot"
    Public gGraph_XAxisTitle As String = "x-axis"
    Public gGraph_YAxisTitle As String = "y-axis"
    Public gGraphXAxis_LabelOffset As Single = 0
    Public gGraphYAxis_LabelOffset As Single = 0
     
    Public gGraph_RGBType As Integer = 1
    Public gGraph_BarWidth As Integer = 20
    Public gGraph_BarFORMATCnt As Integer = 3
    Public gGraph_BarFORMAT As String = "##0.##0"
    Public gGraph_BarOffSetX As Single = 0
    Public gGraph_BarOffSetY As Single = 0

End Module


Public Class clsComParameter

    ''' <summary>
    ''' Returns 0 when no other process shares this executable's process name. GetProcessesByName
    ''' includes the current process, so UBound above 0 means at least two entries; two instances,
    ''' for example, give UBound 1. In that case every other same-name process is ended, the current
    ''' one is kept, and the result is -1.
    ''' </summary>
    Function MultiActivation() As Integer

        MultiActivation = 0

        ''** 多重起動判定	10/04/14
        Dim ProcessList() As Process                   '実行中プロセス

        ''(1)プロセスの存在チェック ？？？？？？？？？？？？？？
        ProcessList = Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName)
        If UBound(ProcessList) > 0 Then

            MessageBox.Show("既に起動しています。", "多重起動", MessageBoxButtons.OK, MessageBoxIcon.Information)
            KillProcessList(Process.GetCurrentProcess.ProcessName, Process.GetCurrentProcess.Id)
            MultiActivation = -1
            Exit Function

        End If


    End Function


    Function CallFileOpenDialog(ByRef aPath As String) As Long

        CallFileOpenDialog = 0

        '' ダイアログオープン
        Dim od As New OpenFileDialog()
        '' 開始ディレクトリの指定
        od.InitialDirectory = gStdDir
        '' ファイルフィルタ指定
        od.Filter = "txt files (*.txt)|*.txt|All files (*.*)|*.*"
        ' FilterIndex is 1-based, so 2 preselects the All files entry rather than the txt entry.
        od.FilterIndex = 2
        '' 以前に開いたディレクトリが指定されているか
        od.RestoreDirectory = True

        If od.ShowDialog() = DialogResult.OK Then

            ' Opening the stream confirms the chosen file can be opened; it is closed at once and
            ' only the path is kept.
            Dim st As System.IO.Stream = od.OpenFile()
            If (st IsNot Nothing) Then

                aPath = od.FileName
                st.Close()

                ' Storing the folder in gStdDir makes the next call start there, since
                ' InitialDirectory is read from it.
                gStdDir = Get_Directory_Name(aPath)
            End If

        Else
            ' On cancel aPath is left unchanged and -1 tells the caller nothing was chosen.
            CallFileOpenDialog = -1
            Exit Function
        End If

    End Function

    ''' <summary>
    ''' Returns 0 whether or not the user confirms; a cancel shows up only as an empty aPath. The
    ''' incoming aPath is used as the initially selected folder.
    ''' </summary>
    Function SelectFolderBrowserDialog(ByVal frmName As Form, ByRef aPath As String) As Integer

        Dim foldDlg As New FolderBrowserDialog()
        SelectFolderBrowserDialog = 0

        foldDlg.Description = "フォルダを選択して下さい。"
        foldDlg.RootFolder = Environment.SpecialFolder.Desktop
        foldDlg.SelectedPath = aPath
        foldDlg.ShowNewFolderButton = True
        '[フォルダーの参照]ダイアログを表示する
        If foldDlg.ShowDialog(frmName) = DialogResult.OK Then

            ' The result always ends with a separator, so a file name can be appended directly.
            ' For example, "C:\data" becomes "C:\data\", while a drive root such as "C:\" already
            ' ends with one.
            If foldDlg.SelectedPath.EndsWith("\") Then
                aPath = foldDlg.SelectedPath

            Else
                aPath = foldDlg.SelectedPath & "\"
            End If

        Else
            aPath = ""
            SelectFolderBrowserDialog = 0
            Exit Function
        End If

    End Function


    ''' <summary>
    ''' Gives the folder of the entry assembly with no trailing separator.
    ''' </summary>
    Function GetAppPath() As String
        Dim fi As New System.IO.FileInfo(System.Reflection.Assembly. _
                                    GetEntryAssembly().Location)
        GetAppPath = fi.DirectoryName
    End Function

    ''' <summary>
    ''' aName is the new extension, e.g. "x\a.dat" with ".csv" gives "x\a.csv".
    ''' </summary>
    Function Change_Name(ByRef aPath As String, ByRef aName As String) As String
        Change_Name = System.IO.Path.ChangeExtension(aPath, aName)
    End Function

    Function Get_Directory_Name(ByRef aPath As String) As String
        Get_Directory_Name = System.IO.Path.GetDirectoryName(aPath)
    End Function

    '' ファイル名のみ２
    Function Get_File_Name(ByRef aPath As String) As String

        Get_File_Name = System.IO.Path.GetFileName(aPath)

    End Function

    Function Get_File_Name_Without(ByRef aPath As String) As String
        Get_File_Name_Without = System.IO.Path.GetFileNameWithoutExtension(aPath)
    End Function

    Function Get_Path_Root(ByRef aPath As String) As String
        Get_Path_Root = System.IO.Path.GetPathRoot(aPath)
    End Function

    ''' <summary>
    ''' The result is the string "1" or "0", not a Boolean, so callers must compare against those
    ''' strings.
    ''' </summary>
    Function Chk_File_True(ByRef aPath As String) As String

        If System.IO.File.Exists(aPath) Then
            Chk_File_True = "1"
        Else
            Chk_File_True = "0"
        End If

    End Function

    ''' <summary>
    ''' Ends every process with the given name, including the current one if the name matches. It
    ''' stops at the first kill that fails, after showing a message.
    ''' </summary>
    Function ShowProcessList(ByVal aProcName As String) As Integer
        Dim List As Process()
        Dim P As Process

        List = Process.GetProcesses
        On Error GoTo E_Exit

        ShowProcessList = 0

        For Each P In List
            If P.ProcessName = aProcName Then
                '' 既にプロセスがある場合は取消
                If KillProcess(P.Id) < 0 Then
                    MessageBox.Show("Deletion of an Excel process went wrong.", "Process deletion error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Function
                End If
            End If
        Next
        Exit Function

E_Exit:

        ShowProcessList = -1

    End Function

    Function KillProcessList(ByVal aProcName As String, ByVal aPid As Integer) As Integer
        Dim List As Process()
        Dim P As Process

        List = Process.GetProcesses
        On Error GoTo E_Exit

        KillProcessList = 0

        For Each P In List
            ' Skipping aPid keeps the caller's own process alive while same-name duplicates are
            ' ended.
            If P.ProcessName = aProcName And P.Id <> aPid Then
                '' 既にプロセスがある場合は取消
                If KillProcess(P.Id) < 0 Then
                    MessageBox.Show("Deletion of an Excel process went wrong.", "Process deletion error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Function
                End If
            End If
        Next
        Exit Function

E_Exit:

        KillProcessList = -1

    End Function

    ''' <summary>
    ''' Returns -1 if GetProcessById or Kill raises an error, for example when no process has that
    ''' id or it cannot be ended.
    ''' </summary>
    Function KillProcess(ByVal aProcId As Integer) As Integer

        Dim prs As Process

        On Error GoTo E_Exit

        KillProcess = 0

        '指定されたＩＤのプロセスの情報が取得できる
        prs = Process.GetProcessById(aProcId)
        '指定されたＩＤのプロセスを消去する
        prs.Kill()
    
        Exit Function

E_Exit:

        KillProcess = -1

    End Function

    ''' <summary>
    ''' Returns 0 when the file does not exist or the user agrees to overwrite. It returns -1 only
    ''' when the file exists and the user declines.
    ''' </summary>
    Function SearchSameFileName(ByVal aFileName As String) As Integer
        Dim fname As String

        SearchSameFileName = 0

        If File.Exists(aFileName) Then

            fname = Get_File_Name(aFileName)

            If MessageBox.Show("同名のファイル(" & Trim(fname) & ")が存在します。" & vbNewLine & _
                "上書きしますか？", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then

                MessageBox.Show("ファイル(" & Trim(fname) & ")は保存されませんでした。", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                SearchSameFileName = -1
            End If

        End If


    End Function

End Class
