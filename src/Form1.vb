' Copies a batch of files into a chosen folder under new numbered names and logs the outcome.
' Files picked with Button1 or dropped on ListBox1 are split per row into extension (arr1), name
' without extension (arr2) and full source path (cpymotoPth), and their names go into ListBox1.
' Button2 builds the new names into ListBox2, and Button4 copies each source to the target under
' the name at the same row index, storing the outcome in rnm_kekka and failures in ListBox3.
' Button enabling keeps the order Button1, then Button2, then Button4, and Button3 resets the
' batch. The parsing helpers pass results through shared fields (strA, i, i2–i4, strC, strD), not
' through return values.
Imports Microsoft.VisualBasic.DateAndTime
Imports System.IO

Public Class Form1
    'ファイルを開く

    Dim arr1(100000) As String
    Dim arr2(100000) As String

    Dim ofd As New OpenFileDialog()

    ''' <summary>
    ''' Shared loop index for the fill loops, which kanma_serch, kanma_serch2 and the CSV log also
    ''' read.
    ''' </summary>
    Dim i As Integer
    ''' <summary>
    ''' strA is the full path of the current row, strB its extension, strC the file name with
    ''' extension and strD that name without extension.
    ''' </summary>
    Dim strA As String
    Dim strB As String
    Dim strC As String
    Dim strD As String

    ''' <summary>
    ''' These are 1-based character positions as returned by InStrRev and Len, and 0 means not
    ''' found.
    ''' </summary>
    Dim i2 As Integer
    Dim i3 As Integer
    Dim i4 As Integer

    Dim files() As String

    ' 変数の定義
    Dim rnameCntNo As Integer = 1 'リネームカウンター初期化

    ''' <summary>
    ''' Stays 0 until a radio button handler runs.
    ''' </summary>
    Dim rdioBtnFlg As Integer '0=完全リネーム / 1=拡張子前追記

    'ログ出力用データ配列定義
    Dim cpymoto As String
    Dim cpysaki As String

    ''' <summary>
    ''' Row j holds the source for ListBox2 row j and rnm_kekka(j).
    ''' </summary>
    Dim cpymotoPth(100000) As String
    ''' <summary>
    ''' Set only when a Button4 folder pick succeeds, and written into every row of the
    ''' rename_list.csv log.
    ''' </summary>
    Dim str_sakiPth As String

    Dim rnm_kekka(1000000) As String

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        '最初のフォルダを指定する
        ofd.InitialDirectory = "C:\"

        '[ファイルの種類]で、一番初めに選択されるものを指定する
        ofd.FilterIndex = 2

        'タイトルを設定する
        ofd.Title = "リネームしたい元となるファイルを選択してください。一括選択も可能です。"

        'ダイアログを閉じる前に現在のディレクトリを復元するようにする
        ofd.RestoreDirectory = True

        '複数ファイルの選択を許可する
        ofd.Multiselect = True

        'ファイルが存在しない場合は警告メッセージを表示する
        ofd.CheckFileExists = True

        'フォルダが存在しない場合は警告メッセージを表示する
        ofd.CheckPathExists = True

        'ダイアログを表示する
        If ofd.ShowDialog() = Windows.Forms.DialogResult.OK Then

            ' The field i is the loop variable, so after the loop it equals the number of selected
            ' files. Button4 and both log handlers count their rows from ListBox2 instead, which
            ' Clear empties.
            For i = 0 To ofd.SafeFileNames.Length - 1 'SelectedName Properties

                strA = ofd.FileNames(i) 'フルパス込みのファイル名
                cpymotoPth(i) = ofd.FileNames(i) 'ログ出力用元ファイルパスを保存
                ' This sets i2 (last dot), i3 (length) and i4 (last separator). For "C:\a\b.txt"
                ' that gives i2=7, i3=10, i4=5 and strB=".txt". With no dot in the name, i2 is set
                ' past the end, so strB is empty and strD is the whole name.
                kanma_serch(i2, i3, strB, i4) '引数での関数へのデータ引き渡しの場合は必要
                arr1(i) = strB  '拡張子「.〇〇」の格納

                file_name(strC) '引数での関数へのデータ引き渡しの場合は必要
                arr2(i) = strD  'フォルダパスから表記する場合の文字列の格納

                ' For "C:\a\b.txt" this writes "C:\a\b.txt | 4 | .txt | 5 | b.txt", giving
                ' extension length, extension, name length and name.
                RichTextBox1.SelectedText = ofd.FileNames(i) & " | " & i3 - i2 + 1 & " | " & strB & " | " & i3 - i4 & " | " & strC & vbNewLine '結果をセレクトテキストに書き込み
                ListBox1.Items.Add(strC) 'renameBoxへフォルダ名を入れない場合
            Next

        End If

        ' These run whether or not the dialog returned OK, and Button3 is the only way back to
        ' Button1.
        Button1.Enabled = False
        Button2.Enabled = True

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        RichTextBox1.Text = ""

        ' A checked CheckBox1 replaces the running counter with TextBox2's number, and an empty
        ' box stops the run.
        If CheckBox1.Checked = True Then
            If TextBox2.Text = "" Then
                RichTextBox1.Text = "割付開始番号無し"
                Exit Sub
            Else

                Dim c As Char
                ' This local shadows the field i, so checking the digits leaves the file count in
                ' the field untouched.
                Dim i As Integer
                Dim st As String = TextBox2.Text
                For i = 0 To st.Length - 1
                    c = st(i)

                    '半角数値以外の場合
                    If c < "0"c OrElse "9"c < c Then
                        RichTextBox1.Text = "c=" & c & " 数値のみ入力してください。"
                        MsgBox("自動割付開始番号に文字 " & c & " が入力されています。 数値のみ入力してください。")
                        Exit Sub
                    End If
                Next

                ' The loop above has allowed only the digits 0–9, so the implicit conversion gets
                ' a plain number: "007" becomes 7.
                rnameCntNo = TextBox2.Text

            End If

        Else
            'Do Nothing
        End If

        Dim strC = TextBox1.Text
        Dim loopC As Integer

        '完全リネームマネージャー問題点
        '別フォルダを選択できない事

        For loopC = 0 To ListBox1.Items.Count - 1

            ' With TextBox1 "img_", counter 5 and file "b.txt", mode 0 gives "img_5.txt" and mode
            ' 1 gives "bimg_5.txt".
            If rdioBtnFlg = 0 Then
                ListBox2.Items.Add(strC & rnameCntNo & arr1(loopC))
                rnameCntNo = rnameCntNo + 1
            End If

            If rdioBtnFlg = 1 Then
                ListBox2.Items.Add(arr2(loopC) & strC & rnameCntNo & arr1(loopC))
                rnameCntNo = rnameCntNo + 1
            End If


        Next

        ' Diagnostic output: the row count and the state of both radio buttons.
        RichTextBox1.SelectedText = ListBox1.Items.Count & vbNewLine
        RichTextBox1.SelectedText = RadioButton1.Checked & vbNewLine
        RichTextBox1.SelectedText = RadioButton2.Checked & vbNewLine

        Button2.Enabled = False
        Button4.Enabled = True

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' The row arrays are not cleared, but the next batch overwrites them from index 0.
        ListBox1.Items.Clear()
        ListBox2.Items.Clear()
        ListBox3.Items.Clear()

        TextBox1.Clear()
        Button1.Enabled = True
        Button2.Enabled = False
        Button4.Enabled = False
        rnameCntNo = 1
        ' The log reads these by row, so a new batch starts with no target folder and no results.
        str_sakiPth = ""
        Array.Clear(rnm_kekka, 0, rnm_kekka.Length)
    End Sub


    Private Sub TextBox1_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TextBox1.DragEnter
        If e.Data.GetDataPresent(GetType(System.String)) Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    Private Sub TextBox1_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TextBox1.DragDrop
        ' The dropped text becomes the name prefix that Button2 uses.
        TextBox1.Text = e.Data.GetData(GetType(System.String))
    End Sub

    Private Sub ListBox1_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListBox1.DragEnter
        ' Only file drops are accepted, and only while FileOpen is, so one batch fills the arrays.
        If e.Data.GetDataPresent(DataFormats.FileDrop) AndAlso Button1.Enabled Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    Private Sub ListBox1_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListBox1.DragDrop
        ' Dropped files are taken as Button1 takes picked ones, with kanma_serch2 reading files().
        files = e.Data.GetData(DataFormats.FileDrop)

        ' Sets the field i as Button1's loop does, so the helpers see the current row.
        For i = 0 To files.Length - 1
            strA = files(i) 'フルパス込みのファイル名
            cpymotoPth(i) = files(i) 'ログ出力用元ファイルパスを保存
            kanma_serch2(i2, i3, strB, i4)
            arr1(i) = strB  '拡張子「.〇〇」の格納
            file_name(strC)
            arr2(i) = strD
            ListBox1.Items.Add(strC)
        Next

        Button1.Enabled = False
        Button2.Enabled = True
    End Sub


    'カンマ探査及び書式出力関数　引数有り（ファイル名抽出）
    Function kanma_serch(ByRef i2 As Long, ByRef i3 As Long, ByRef strB As String, ByRef i4 As Long) As Long

        ' Gives back the incoming i2, which callers ignore. The parameters shadow the fields, but
        ' callers pass those same fields ByRef, so the results land in them.
        Dim ret As Long = i2

        'カンマ探査部

        i2 = InStrRev(strA, ".")
        ' Reads ofd and the field i, so this helper suits only Button1's loop, where strA equals
        ' ofd.FileNames(i).
        i3 = Len(ofd.FileNames(i))
        ' A dot before the last separator belongs to a folder. For "C:\a.b\c" the dot is at 5 and
        ' the separator at 7, so i2 becomes 9 and strB is "".
        If i2 < InStrRev(strA, Path.DirectorySeparatorChar) Then i2 = i3 + 1 '拡張子無し
        strB = Strings.Right(strA, i3 - i2 + 1)

        i4 = InStrRev(strA, Path.DirectorySeparatorChar)

        Return ret

    End Function

    ''' <summary>
    ''' Reads the fields i2, i3 and i4, so kanma_serch or kanma_serch2 must run first for the same
    ''' row.
    ''' </summary>
    Function file_name(ByRef strC As String) As Long

        Dim ret As Long = i2 '関数定義部の引数のスコープに注意

        ' For "C:\a.b\c", i3=8 and i4=7 give strC="c". Then 1-(8-9+1) keeps 1 character, so
        ' strD="c".
        strC = Strings.Right(strA, i3 - i4) '最後から指定した文字数分の文字列を抽出

        '拡張子抜き取り処理 // 汚い。
        Dim i5 = Len(strC) '検索ワードを抜いた残りの長さを算出
        strD = Strings.Left(strC, i5 - (i3 - i2 + 1)) ''検索ワード以前の文字列を取り出す

        Return ret

    End Function

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' フォームの境界スタイルを変更する
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    End Sub

    'カンマ探査及び書式出力関数　引数有り（ファイル名抽出）
    Function kanma_serch2(ByRef i2 As Long, ByRef i3 As Long, ByRef strB As String, ByRef i4 As Long) As Long

        Dim ret As Long = i2

        'カンマ探査部

        i2 = InStrRev(strA, ".")
        i3 = Len(files(i))
        If i2 < InStrRev(strA, Path.DirectorySeparatorChar) Then i2 = i3 + 1 '拡張子無し
        strB = Strings.Right(strA, i3 - i2 + 1)

        i4 = InStrRev(strA, Path.DirectorySeparatorChar)

        Return ret


    End Function

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        ' Cleared first so that the empty check below catches a cancelled dialog.
        cpysaki = "" 'フォルダパスリセット

        Dim fbd As New FolderBrowserDialog

        '説明を設定します
        fbd.Description = "ここに説明を書いてください"

        'ルートフォルダをデスクトップに指定します(フォルダの入り口が指定された位置になる)
        fbd.RootFolder = Environment.SpecialFolder.Desktop

        '初期に表示先としたい指定フォルダを指定します
        fbd.SelectedPath = "C:\Program Files\"


        'ダイアログを表示する
        If fbd.ShowDialog() = DialogResult.OK Then
            ' cpysaki is also cleared by the log handlers, so str_sakiPth keeps this folder for
            ' the CSV.
            cpysaki = fbd.SelectedPath
            str_sakiPth = cpysaki
        End If

        'Dispose を忘れずに。
        fbd.Dispose()

        ' cpysaki is cleared before the dialog, so a cancelled dialog copies nothing.
        If String.IsNullOrEmpty(cpysaki) Then
            Exit Sub
        End If



        RichTextBox1.SelectedText = cpymoto & vbNewLine
        RichTextBox1.SelectedText = cpysaki & vbNewLine

        '作成
        For j = 0 To ListBox2.Items.Count - 1
            RichTextBox1.SelectedText = j & "= " & cpysaki & "\" & ListBox2.Items(j) & vbNewLine

            RichTextBox1.SelectedText = "cpymotoPth" & j & "= " & cpymotoPth(j) & vbNewLine

            Try
                ' The two-argument File.Copy does not overwrite, so it throws when the target
                ' exists. The source stays in place. Any exception here is recorded as Rename:NG.
                File.Copy(cpymotoPth(j), cpysaki + "\" & ListBox2.Items(j))
                rnm_kekka(j) = "Rename:OK"

            Catch ex As Exception
                MsgBox("ファイル名が重複しています。" & vbNewLine & cpymotoPth(j) & "," & cpysaki & "\" & ListBox2.Items(j))
                ' The source and target paths are joined with a comma, as in the CSV log. Button5
                ' copies these lines as they are.
                ListBox3.Items.Add(cpymotoPth(j) & "," & cpysaki & "\" & ListBox2.Items(j)) 'ファイル名重複ファイルパスリストへの書き込み
                rnm_kekka(j) = "Rename:NG"
            End Try

        Next

    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' Unchecking also empties TextBox2, so Button2 keeps the running counter.
        If CheckBox1.Checked = True Then
            RichTextBox1.Text = "CheckOn"
            TextBox2.Enabled = True
        Else
            RichTextBox1.Text = "CheckOFF"
            TextBox2.Text = ""
            TextBox2.Enabled = False
        End If

    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged

        If RadioButton1.Checked = True Then

            '処理記述
            CheckBox1.Checked = False
            TextBox2.Text = ""
            TextBox2.Enabled = False
            rdioBtnFlg = 0
        End If

    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged


        If RadioButton2.Checked = True Then

            '処理記述
            CheckBox1.Enabled = True
            CheckBox1.Checked = False
            TextBox2.Text = ""
            TextBox2.Enabled = False
            rdioBtnFlg = 1

        End If

    End Sub

    Private Sub 終了ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 終了ToolStripMenuItem.Click
        'ToolStripMenu -> 終了

        Me.Close()

    End Sub

    Private Sub ログ出力ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ログ出力ToolStripMenuItem.Click
        'ToolStripMenu -> ログ出力

        Try
            ' With no rows there is nothing to log.
            If ListBox1.Items.Count = 0 Then Exit Sub

        Catch ex As Exception
            Exit Sub
        End Try

        'ログcsv出力　開始
        cpysaki = ""

        Dim fbd As New FolderBrowserDialog

        '説明を設定します
        fbd.Description = "ここに説明を書いてください"

        'ルートフォルダをデスクトップに指定します(フォルダの入り口が指定された位置になる)
        fbd.RootFolder = Environment.SpecialFolder.Desktop

        '初期に表示先としたい指定フォルダを指定します
        fbd.SelectedPath = "C:\Program Files\"


        'ダイアログを表示する
        If fbd.ShowDialog() = DialogResult.OK Then
            cpysaki = fbd.SelectedPath
        End If

        'Dispose を忘れずに。
        fbd.Dispose()

        'cpysakiが空の場合は End Subを実施する
        If String.IsNullOrEmpty(cpysaki) Then
            Exit Sub
        End If

        RichTextBox1.SelectedText = cpysaki & vbNewLine

        ' CSV ファイルの書き込み
        Dim datetime2 As String

        '現在の日時をdatetime2に格納する
        datetime2 = Format(Now, "yyyy/MM/dd_hh:mm:ss")

        RichTextBox1.SelectedText = datetime2 & vbNewLine

        'ファイル名：リネームリスト_日時.csv
        RichTextBox1.SelectedText = "rename_list_" & datetime2 & ".csv" & vbNewLine
        RichTextBox1.SelectedText = cpysaki & "\" & "rename_list_" & datetime2 & ".csv" & vbNewLine

        ' Opens the fixed name rename_list.csv, overwriting it each time, in Shift_JIS. The dated
        ' name above is only displayed.
        Using sw As New System.IO.StreamWriter(cpysaki & "\" & "rename_list.csv", False, System.Text.Encoding.GetEncoding("shift_jis"))
            '書き込むファイルが既に存在している場合は、上書きする

            ''''フォルダパスとファイル名をカンマで分けて表示する''''

            Dim strA3(100000) As String

            '汚い、パス名からfilename文字列抽出処理 //'拡張子抜き取り処理 // 汚い。
            'File.Streamwriter関連では、全てのパス情報が必要

            For j4 = 0 To i

                '拡張子含むファイル名判別処理
                Dim i22 = InStrRev(cpymotoPth(j4), ".")
                Dim i33 = Len(cpymotoPth(j4)) '検索ワードを抜いた残りの長さを算出
                Dim strBB = Strings.Right(cpymotoPth(j4), i33 - i22 + 1) '残った文字列を取得

                Dim i44 = InStrRev(cpymotoPth(j4), Path.DirectorySeparatorChar)

                Dim strCC = Strings.Right(cpymotoPth(j4), i33 - i44) '最後から指定した文字数分の文字列を抽出
                ' strA3 gets the folder with its trailing separator: "C:\a\b.txt" gives "C:\a\".
                strA3(j4) = Strings.Left(cpymotoPth(j4), i44) '基準の文字までの文字列を抽出
            Next


            For j = 0 To ListBox2.Items.Count - 1
                ' Writes one row as folder, old name, target folder, new name and result, for
                ' example "C:\a\,b.txt,D:\out,img_5.txt,Rename:OK". The result is empty if Button4
                ' has not run.
                sw.Write(strA3(j) + "," & ListBox1.Items(j) & "," & str_sakiPth & "," & ListBox2.Items(j) & "," & rnm_kekka(j) & vbNewLine)
            Next

            '閉じる
            sw.Close()
        End Using

    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        'ToolStripMenu -> ログ出力(ファイル名：現在時刻)

        cpysaki = "" 'フォルダパスリセット

        Dim fbd As New FolderBrowserDialog

        '説明を設定します
        fbd.Description = "ここに説明を書いてください"

        'ルートフォルダをデスクトップに指定します(フォルダの入り口が指定された位置になる)
        fbd.RootFolder = Environment.SpecialFolder.Desktop

        '初期に表示先としたい指定フォルダを指定します
        fbd.SelectedPath = "C:\Program Files\"


        'ダイアログを表示する
        If fbd.ShowDialog() = DialogResult.OK Then 'OKボタン以外は選択しない
            cpysaki = fbd.SelectedPath
        End If

        'Dispose を忘れずに。
        fbd.Dispose()

        If String.IsNullOrEmpty(cpysaki) Then
            Exit Sub
        End If


        RichTextBox1.SelectedText = cpysaki & vbNewLine

        ' CSV ファイルの書き込み
        Dim datetime2 As String

        '現在の日時をdatetime2に格納する
        datetime2 = Format(Now, "yyyyMMdd_HHmmss")

        RichTextBox1.SelectedText = datetime2 & vbNewLine

        'ファイル名：リネームリスト_年月日_時間.csv
        RichTextBox1.SelectedText = "rename_list_" & datetime2 & ".csv" & vbNewLine
        RichTextBox1.SelectedText = cpysaki & "\" & "rename_list_" & datetime2 & ".csv" & vbNewLine

        Using sw As New System.IO.StreamWriter(cpysaki & "\" & "rename_list_" & datetime2 & ".csv", False, System.Text.Encoding.GetEncoding("shift_jis"))
            '書き込むファイルが既に存在している場合は、上書きする

            ''''フォルダパスとファイル名をカンマで分けて表示する''''


            For j = 0 To ListBox2.Items.Count - 1
                ' Two columns, old name and new name, in row order.
                sw.Write(ListBox1.Items(j) & "," & ListBox2.Items(j) & vbNewLine)
            Next

            '閉じる
            sw.Close()
        End Using



    End Sub

    Private Sub リネームファルコンのバージョン情報ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles リネームファルコンのバージョン情報ToolStripMenuItem.Click
        Form2.Show()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        '重複ファイルリスト項目のすべてをクリップボードにコピーする

        Clipboard.Clear() ' Clipboardをクリア

        Dim loopC5 As Integer = 0
        Dim ClipboardB As String = ""

        ' Each duplicate line is ended with CRLF before it goes to the clipboard.
        For loopC5 = 0 To ListBox3.Items.Count - 1
            ClipboardB = ClipboardB + (ListBox3.Items(loopC5) & vbCrLf)
        Next


        Try
            ' Clipboard.SetText throws on an empty string, so with an empty ListBox3 the clipboard
            ' stays cleared.
            Clipboard.SetText(ClipboardB)

        Catch ex As Exception
            'エラーが生じた時の処理

        End Try


    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click

        '実行ファイルのフルパスを出力する
        Dim str2 As String
        str2 = Application.ExecutablePath

        RichTextBox1.SelectedText = str2 & vbNewLine

        '汚い、ヘルプパス処理
        str2A = str2

        ' For "C:\app\rf.exe" this gives d2=10, d3=13, str2B=".exe", d4=7, str2C="rf.exe" and
        ' str2D="C:\app\".
        kanma_serch3(d2, d3, str2B, d4)

        RichTextBox1.SelectedText = "str2A = " & str2A & vbNewLine
        RichTextBox1.SelectedText = "str2B = " & str2B & vbNewLine
        RichTextBox1.SelectedText = "str2C = " & str2C & vbNewLine
        RichTextBox1.SelectedText = "str2D = " & str2D & vbNewLine
        RichTextBox1.SelectedText = "d = " & d & vbNewLine
        RichTextBox1.SelectedText = "d2 = " & d2 & vbNewLine
        RichTextBox1.SelectedText = "d3 = " & d3 & vbNewLine
        RichTextBox1.SelectedText = "d4 = " & d4 & vbNewLine

        ' rf_help_html is appended to the folder of the executable.
        str2E = str2D & rf_help_html
        RichTextBox1.SelectedText = "str2E = " & str2E & rf_help_html & vbNewLine

        Form3.Show()


    End Sub
    'カンマ探査及び書式出力関数　引数有り（ファイル名抽出）
    Function kanma_serch3(ByRef d2 As Long, ByRef d3 As Long, ByRef str2B As String, ByRef d4 As Long) As Long

        Dim ret As Long = d2

        ' Unlike kanma_serch, there is no check for a dot inside a folder name.
        d2 = InStrRev(str2A, ".")
        d3 = Len(str2A)
        str2B = Strings.Right(str2A, d3 - d2 + 1)

        d4 = InStrRev(str2A, Path.DirectorySeparatorChar)
        str2C = Strings.Right(str2A, d3 - d4)
        str2D = Strings.Left(str2A, d4)

        Return ret


    End Function

End Class
