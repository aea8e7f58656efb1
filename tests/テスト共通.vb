Imports System.Reflection

''' <summary>
''' テスト用の共通処理：フォームの起動、読取装置（stubs/の代役）への接続、ハンドラ実行、ダイアログへの応答、テスト用ROM。
''' </summary>
Public Module テスト共通

    ''' <summary>
    ''' Filled by ダイアログ確認 with each message box text and cleared in 起動, so it holds only the current
    ''' test's messages.
    ''' </summary>
    Public ReadOnly 表示メッセージ As New List(Of String)
    ''' <summary>
    ''' Message boxes and file dialogs both dequeue from this single queue in the order they appear.
    ''' When it is empty, they fall back to "OK" and "Cancel".
    ''' </summary>
    ReadOnly 答え As New Queue(Of String)
    ''' <summary>
    ''' Created once and kept running for the whole process, shared by every test.
    ''' </summary>
    Dim 応答タイマー As Timer

    Function 起動() As Form1
        ' If the previous form left the device open, it is closed and the flag reset, so each test
        ' starts disconnected.
        If Global.GBメモリ書換.My.MyProject.Forms.Form1 IsNot Nothing AndAlso オープンＳＷ = 1 Then
            DLL_USB_CLOSE(CUSB_HANDLE)
            オープンＳＷ = 0
        End If
        ' Setting the default instance to Nothing makes the next access to My.Forms.Form1 create a
        ' fresh form.
        Global.GBメモリ書換.My.MyProject.Forms.Form1 = Nothing
        表示メッセージ.Clear()
        答え.Clear()
        If 応答タイマー Is Nothing Then
            応答タイマー = New Timer With {.Interval = 50}
            AddHandler 応答タイマー.Tick, AddressOf ダイアログ確認
            応答タイマー.Start()
        End If
        Dim F As Form1 = Global.GBメモリ書換.My.MyProject.Forms.Form1
        F.Show()
        ' Lets the form finish loading and painting before handlers are invoked.
        Application.DoEvents()
        Return F
    End Function

    Sub 接続(ByVal F As Form1, ByVal カートリッジ As String)
        ' GB_CART holds the image path the connect handler uses. Side files and 保存先 are derived
        ' from it too.
        Environment.SetEnvironmentVariable("GB_CART", カートリッジ)
        実行(F, "PIC32接続ToolStripMenuItem_Click")
        Assert.Equal(1, オープンＳＷ)
    End Sub

    Sub 切断(ByVal F As Form1)
        実行(F, "PI32切断ToolStripMenuItem_Click")
    End Sub

    Sub 実行(ByVal F As Object, ByVal ハンドラ As String, Optional ByVal E As EventArgs = Nothing)
        ' Private handlers are found by name. A misspelled name gives Nothing and fails at Invoke.
        Dim M As MethodInfo = F.GetType().GetMethod(ハンドラ, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
        Try
            ' Handlers receive a Nothing sender and EventArgs.Empty unless E is given.
            M.Invoke(F, New Object() {Nothing, If(E, EventArgs.Empty)})
        Catch ex As TargetInvocationException
            ' Rethrows the handler's own exception, so assertion failures inside it keep their
            ' original type.
            Throw ex.InnerException
        End Try
        ' Processes the UI updates queued by the handler, such as log items, before the test reads
        ' them.
        Application.DoEvents()
    End Sub

    'ファイルのドロップ（TextBox_DragDrop0～7など）
    Sub ドロップ(ByVal F As Object, ByVal ハンドラ As String, ByVal パス As String)
        ' A FileDrop entry carrying a one-element path array, passed as drag arguments to the
        ' named handler.
        Dim D As New DataObject(DataFormats.FileDrop, New String() {パス})
        実行(F, ハンドラ, New DragEventArgs(D, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
    End Sub

    Sub 応答(ParamArray ByVal 答() As String)
        ' Answers are queued in argument order, so a confirmation answer must come before the file
        ' path.
        For Each A As String In 答
            答え.Enqueue(A)
        Next
    End Sub

    Function ログ(ByVal F As Form1) As String()
        ' Log lines in display order; 末尾 counts back from the end of this array.
        Return F.ListView1.Items.Cast(Of ListViewItem)().Select(Function(I) I.Text).ToArray()
    End Function

    'モーダルのメッセージボックスとファイルダイアログ（Monoのフォーム）に答える
    Private Sub ダイアログ確認(sender As Object, e As EventArgs)
        ' A snapshot is taken because clicking or closing dialogs changes OpenForms during the
        ' loop.
        For Each FRM As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            Dim T As Type = FRM.GetType()
            If T.Name = "MessageBoxForm" Then
                表示メッセージ.Add(CStr(値(FRM, "msgbox_text")))
                ' An empty queue answers "OK".
                Dim A As String = If(答え.Count > 0, 答え.Dequeue(), "OK")
                Dim 押した As Boolean = False
                ' Each button whose text equals the answer is clicked.
                For Each B As Button In CType(値(FRM, "buttons"), Button())
                    If B IsNot Nothing AndAlso B.Text = A Then B.PerformClick() : 押した = True
                Next
                '答えのボタンが無い（OKのないYes/Noなど）ときは閉じる（テストが止まらないように）
                If Not 押した Then FRM.Close()
            ElseIf T.Name = "DialogForm" Then
                ' The dialog's controls are reached through its owner field.
                Dim D As Object = 値(FRM, "owner")
                Dim A As String = If(答え.Count > 0, 答え.Dequeue(), "Cancel")
                ' "Cancel", or an empty queue, presses cancel; any other answer is typed as the
                ' file name and confirmed.
                If A = "Cancel" Then
                    CType(値(D, "cancelButton"), Button).PerformClick()
                Else
                    CType(値(D, "fileNameComboBox"), ComboBox).Text = A
                    CType(値(D, "openSaveButton"), Button).PerformClick()
                End If
            End If
        Next
    End Sub

    Private Function 値(ByVal O As Object, ByVal 名前 As String) As Object
        Dim T As Type = O.GetType()
        Do
            ' Private fields of base classes are not returned for the derived type, so the search
            ' climbs BaseType until the field is found.
            Dim FI As FieldInfo = T.GetField(名前, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
            If FI IsNot Nothing Then Return FI.GetValue(O)
            T = T.BaseType
        Loop
    End Function

    ''' <summary>
    ''' ROM作成 copies these bytes to $104. A test zeroes $104 to get a recognition error.
    ''' </summary>
    ReadOnly ロゴ As Byte() = {&HCE, &HED, &H66, &H66, &HCC, &HD, &H0, &HB, &H3, &H73, &H0, &H83, &H0, &HC, &H0, &HD,
        &H0, &H8, &H11, &H1F, &H88, &H89, &H0, &HE, &HDC, &HCC, &H6E, &HE6, &HDD, &HDD, &HD9, &H99,
        &HBB, &HBB, &H67, &H63, &H6E, &HE, &HEC, &HCC, &HDD, &HDC, &H99, &H9F, &HBB, &HB9, &H33, &H3E}

    '有効なヘッダを持つROM（バンク毎に異なる内容）
    Function ROM作成(ByVal 型 As Byte, ByVal ROMサイズ As Byte, ByVal RAMサイズ As Byte, ByVal タイトル As String) As Byte()
        ' ROMサイズ is the header size code: &H8000 << 5 = &H100000 bytes, and 0 gives 32KB.
        Dim ROM(( &H8000 << ROMサイズ) - 1) As Byte
        For I As Integer = 0 To ROM.Length - 1
            ' The I >> 14 term differs per 16KB bank. I = 0 gives 0, while I = &H4000 gives (7 +
            ' &H34000 + &H40) And &HFF = &H47.
            ROM(I) = CByte(((I >> 14) * 7 + I * 13 + (I >> 8)) And &HFF)
        Next
        Array.Copy(ロゴ, 0, ROM, &H104, ロゴ.Length)
        ' The title area $134 to $143 is cleared so titles shorter than 16 characters end in
        ' zeros.
        For I As Integer = &H134 To &H143
            ROM(I) = 0
        Next
        System.Text.Encoding.ASCII.GetBytes(タイトル, 0, Math.Min(タイトル.Length, 16), ROM, &H134)
        ROM(&H147) = 型
        ROM(&H148) = ROMサイズ
        ROM(&H149) = RAMサイズ
        Dim H As Integer = 0
        ' Header checksum: starting at 0, subtract each byte plus 1 over $134 to $14C and keep the
        ' low byte.
        For I As Integer = &H134 To &H14C
            H = H - ROM(I) - 1
        Next
        ROM(&H14D) = CByte(H And &HFF)
        全体サム(ROM)
        Return ROM
    End Function

    'グローバルチェックサム($014E～$014F)
    Sub 全体サム(ByVal ROM As Byte())
        Dim S As Integer = 0
        For I As Integer = 0 To ROM.Length - 1
            ' Every byte except the two sum bytes themselves. Any later change to ROM needs
            ' another call.
            If I <> &H14E AndAlso I <> &H14F Then S += ROM(I)
        Next
        ' Stored high byte first, at $14E.
        ROM(&H14E) = CByte((S >> 8) And &HFF)
        ROM(&H14F) = CByte(S And &HFF)
    End Sub

    Function 一時ファイル(ByVal 名前 As String, ByVal データ As Byte()) As String
        ' A new GUID folder per file keeps each image's .sav, .fla and outputs apart.
        Dim D As String = Path.Combine(Path.GetTempPath(), "gbtest", Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(D)
        Dim P As String = Path.Combine(D, 名前)
        File.WriteAllBytes(P, データ)
        Return P
    End Function

End Module
