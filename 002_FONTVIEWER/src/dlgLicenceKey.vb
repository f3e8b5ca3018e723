''' <summary>
''' Shows a registration dialog that takes a licence key for either the user ID or the expanded ID.
''' On load it picks the texts by whether an expanded ID is stored; in the user-ID case it also
''' works out the trial days left into IntervalDay. On OK it splits the shown ID and the typed key
''' into a 2-character software part, a 1-character type part and a date part, and compares their
''' converted values. A match saves settings and returns OK. A typed key that does not match keeps
''' the dialog open. An empty key returns Cancel or OK, depending on IntervalDay and the stored user
''' key.
''' </summary>
Public Class dlgLicenceKey

    ''' <summary>
    ''' Trial length in days, read from settings once when the form is created.
    ''' </summary>
    Dim TrialTime As Integer = My.Settings.TrialTime
    ''' <summary>
    ''' Set only in the user-ID branch of Load, so with an expanded ID it stays at the Long default
    ''' of 0.
    ''' </summary>
    Private IntervalDay As Long

  '  画面をロードする際に指定のデータを埋め込む
  '  なんだか汚い。
  Private Sub dlgLicenceKey_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    ' 拡張IDが生成されていなければ
    If My.Settings.ExpandedID = "" Then
      ' トライアルだと思って振り分ける。
      IntervalDay = CLng(TrialTime - DateDiff(DateInterval.Day, CDate(ConvertIDtoDate(My.Settings.UserID.Substring(3))), Now, FirstDayOfWeek.Sunday))

      lblSentence1.Text = My.Application.Info.ProductName & " をダウンロードいただき誠にありがとうございます。"
      lblSentence2.Text = "当ソフトはフリーウェアです。無料ではございますが、継続してご使用いただくためにユーザー登録が必要となります。"

      ' Example: with TrialTime 30 and an ID date 12 days ago, IntervalDay is 18, so the reminder
      ' texts show. At 30 or more days it is 0 or less, and the expired texts show.
      If IntervalDay > 0 Then
        lblSentence3.Text = "初回起動時より " & TrialTime.ToString & " 日以内にユーザー登録を行ってください。"
        lblSentence4.Text = "なお、ユーザー登録期限までの日数はあと " & IntervalDay & " 日です。"
        lblSentence5.Text = "ユーザー登録期限を過ぎますと、ユーザー登録を行うまで当ソフトを使用できなくなりますことを予めご了承ください。"
        lblSentence6.Text = "お客様のユーザーIDは右の欄の通りになります。コピーし、登録してください。"
        lblSentence7.Text = "ユーザー登録後、ライセンスキーが発行されますので右の欄に入力してください。"
        lblSentence8.Text = "登録作業を行わない場合はそのままOKボタンを押してください。"
      Else
        lblSentence3.Text = "初回起動時より " & TrialTime.ToString & " 日以上が経過し、ユーザー登録期限が過ぎました。"
        lblSentence4.Text = "今後の使用につきましては、ユーザー登録を行い、ライセンスキーの入力が必要となります。"
        lblSentence5.Text = "ご連絡、お待ちしております。"
        lblSentence6.Text = "お客様のユーザーIDは右の欄の通りになります。コピーし、登録してください。"
        lblSentence7.Text = "ユーザー登録を行いますと、ライセンスキーが発行されます。そのライセンスキーを右の欄に入力してください。"
        lblSentence8.Text = "入力のないままOKボタンを押すと、当ソフトウェアを終了します。"
      End If

      lblSentence9.Text = "登録方法につきましては、ヘルプにてご確認ください。"

      lblID.Text = "ユーザーID"
      ' The full ID goes into txtID, where btnOk_Click parses it back.
      txtID.Text = My.Settings.UserID

    Else
      ' 拡張済みだと思って振り分ける。
      lblSentence1.Text = My.Application.Info.ProductName & " をご利用いただき誠にありがとうございます。"
      lblSentence2.Text = "当ソフトには拡張機能を用意しております。"
      lblSentence3.Text = "拡張機能をご利用いただかなくても充分ご利用いただけますが、新機能や強化された既存機能をご利用いただけます。"
      lblSentence4.Text = "なお、拡張機能のご利用には入金によるライセンスキーの取得が必要となります。"
      lblSentence5.Text = "詳しい拡張機能の内容につきましてはヘルプにてご確認ください。"
      lblSentence6.Text = "お客様の拡張IDは右の欄の通りになります。コピーし、登録してください。"
      lblSentence7.Text = "入金確認後、ライセンスキーが発行されますので右の欄に入力してください。"
      lblSentence8.Text = "登録作業を行わない場合はそのままOKボタンを押してください。"

      lblSentence9.Text = "登録（入金）方法につきましては、ヘルプにてご確認ください。"

      lblID.Text = "拡張ID"
      txtID.Text = My.Settings.ExpandedID
    End If

  End Sub

  Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click

    Dim sID As String = txtID.Text
    ' The ID must be at least three characters long, or Substring throws.
    Dim idIsSoftware As String = sID.Substring(0, 2)
    Dim idIsType As String = sID.Substring(2, 1)
    Dim idIsDate As String = sID.Substring(3)

    Dim skey As String = txtLicenceKey.Text
    Dim keyIsSoftware As String = ""
    ' A key shorter than three characters leaves all three parts empty, for example "AB" gives "",
    ' "", "".
    If skey.Length >= 3 Then keyIsSoftware = skey.Substring(0, 2)
    Dim keyIsType As String = ""
    If skey.Length >= 3 Then keyIsType = skey.Substring(2, 1)
    Dim keyIsDate As String = ""
    If skey.Length >= 3 Then keyIsDate = skey.Substring(3)

    '//情報が一致すれば
    If ConvertIDtoSoftware(idIsSoftware) = ConvertKeytoSoftware(keyIsSoftware) And _
       ConvertIDtoType(idIsType) = ConvertKeytoType(keyIsType) And _
       ConvertIDtoDate(idIsDate) = ConvertKeytoDate(keyIsDate) Then

      '///内容が正しければ
      '//成功メッセージを表示
      MessageBox.Show("登録ありがとうございました。", "ライセンスキー取得", MessageBoxButtons.OK)

      '//設定を保存
      If lblID.Text = "ユーザーID" Then
        ' lblID's text, set in Load, tells which kind of ID was being registered.
        My.Settings.UserKey = txtLicenceKey.Text
        ' Storing an expanded ID makes the next Load take the expanded-ID branch.
        My.Settings.ExpandedID = GetID("S")
      Else
        My.Settings.ExpandedKey = txtLicenceKey.Text
      End If

      'フレームワーク依存の設定を書き込み
      My.Settings.Save()
      '//Okとして返す
      Me.DialogResult = DialogResult.OK

    Else
      '///入力内容がおかしければ
      If txtLicenceKey.Text <> "" Then
        ' Exit Sub keeps the dialog open so the key can be corrected.
        MessageBox.Show("入力されたライセンスキーは正しくありません。再度ご確認の上、入力してください。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        '//入力の全選択
        txtLicenceKey.Select(0, txtLicenceKey.Text.Length)
        txtLicenceKey.Select()
        Exit Sub
      End If

      '///登録未実施の場合
      '//軽量版なら、終了
      If IntervalDay <= 0 And My.Settings.UserKey = "" Then
        ' An empty key gives Cancel only when the trial has run out and no user key is saved.
        Me.DialogResult = DialogResult.Cancel

        '//拡張版なら、フリーウェアとして動作
      Else
        '//Okとして返す
        Me.DialogResult = DialogResult.OK
      End If
    End If
    '//閉じる
    Me.Close()

  End Sub

  ''' <summary>
  ''' One handler serves both text boxes and selects all their text on focus.
  ''' </summary>
  Private Sub TextBox_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtID.Enter, txtLicenceKey.Enter
    With DirectCast(sender, TextBox)
      '//フォーカス入り時の全文選択
      .Select(0, .Text.Length)
    End With
  End Sub

End Class
