' Checks at form load whether the Windows Japanese calendar settings under HKLM include the Reiwa
' era and what text they use for an era's first year, then shows both results and today's Japanese
' calendar date. Load calls one initialisation routine that reads the Eras key first and the
' Japanese calendar key second. The era name from the first read and the InitialEraYear text from
' the second together choose the date format at the end. Both keys are opened read-only. The two
' click handlers only open external pages.
Imports Microsoft.Win32

Public Class G_MAIN

    'レジストリキー名
    Const KEY_NENGO As String = "SYSTEM\CurrentControlSet\Control\Nls\Calendars\Japanese\Eras"                                                     '年号
    Const KEY_GENGO As String = "SYSTEM\CurrentControlSet\Control\Nls\Calendars\Japanese"                                                           '元号
    '新元号の確認： SYSTEM\CurrentControlSet\Control\Nls\Calendars\Japanese\Eras の中に新元号が存在する。
    '元号の 1 年目表示： SYSTEM\CurrentControlSet\Control\Nls\Calendars\Japanese の InitialEraYear の値が使われる。

    Private Sub G_MAIN_Load(ByVal sender As System.Object,
                            ByVal e As System.EventArgs) Handles MyBase.Load
        Call Gannen_Init()
    End Sub

    'キャンセル／終了
    Private Sub cmd_cancel_Click(ByVal sender As System.Object,
                                 ByVal e As System.EventArgs) Handles cmd_cancel.Click
        End
    End Sub

    '初期処理
    Private Sub Gannen_Init()
        ' A Japanese culture whose date formatting uses JapaneseCalendar, so that "gg" and "y" in
        ' later format strings give the era name and era year instead of Gregorian values; False
        ' ignores any user overrides of the culture.
        Dim cjp As New Globalization.CultureInfo("ja-JP", False)
        Dim jcalendar As New System.Globalization.JapaneseCalendar()
        cjp.DateTimeFormat.Calendar = jcalendar

        ' Stays empty unless the Reiwa entry is found, so the final branch falls back to the
        ' general era format.
        Dim ret As String = ""
        '新元号のチェック用（令和の開始日）
        Dim ReiwaStart As String = "2019 05 01"                                                                                                     '元号

        '表示値・元年
        Dim gannen As RegistryKey                                                                                                                   '元号
        Dim nengo As RegistryKey                                                                                                                    '年号
        ' Holds the result of both registry reads, first the Eras entry and then InitialEraYear.
        Dim value As String                                                                                                                         '戻り値は値が有るかどうかの判定

        Lbl_Nengo.Text = ""
        '˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙
        '年号レジストリキーを開く： 年号の中に新元号が存在する。
        nengo = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(KEY_NENGO, False)
        ' When the key is missing, this message is set and the GetValue call below then throws
        ' NullReferenceException on the Nothing key; the Catch replaces this message with the
        ' cannot-reference text.
        If nengo Is Nothing Then                                                                                                                    '新元号にまだ対応していない。
            Lbl_Nengo.Text = "新元号にまだ対応していません。"
        End If
        Try
            '値がない場合は例外ではなくNothingが返る
            value = nengo.GetValue(ReiwaStart)
            nengo.Close()
            If value Is Nothing Then                                                                                                                'レジストリに該当項目無し
                Lbl_Nengo.Text = "新元号にまだ対応していません。"
                Lbl_Nengo.ForeColor = Drawing.Color.Red
                Pic_Reiwa.Visible = False
                Pic_Heisei.Visible = True
                GoTo SET_GANNEN
            Else
                '和暦チェック
                ret = Mid(value, 1, 2)
                ' The first two characters of the Eras data are taken as the era name, for example
                ' 令和, and are kept in ret for the final date format.
                Lbl_Nengo.Text = "新元号 [" + Mid(value, 1, 2) + "] に対応しています。"
                Lbl_Nengo.ForeColor = Drawing.Color.Blue
                Pic_Reiwa.Visible = True
                Pic_Heisei.Visible = False
            End If
        Catch ex As NullReferenceException
            Lbl_Nengo.Text = "新元号の設定が参照できません。"
        End Try
SET_GANNEN:
        '˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙˙
        '元号のレジストリキーを開く
        lbl_Gannen.Text = ""
        gannen = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(KEY_GENGO, False)                                                                 '元号
        ' Leaving here keeps lbl_Gannen empty and never sets lbl_wareki.
        If gannen Is Nothing Then                                                                                                                   '元号が取得できない(通常ありえないです)
            Exit Sub
        End If
        '値がない場合は例外ではなくNothingが返る：元年
        value = gannen.GetValue("InitialEraYear")
        Try
            gannen.Close()
            lbl_Gannen.Text = "元号の 1 年目は、 [" + value + "] が設定されています。"
            ' Only the exact text 1年 selects RadioButton1. Any other setting, such as 元年, or a
            ' missing value compared as an empty string, selects RadioButton2.
            If (value = "1年") Then
                RadioButton1.Checked = True
                RadioButton2.Checked = False
            Else
                RadioButton1.Checked = False
                RadioButton2.Checked = True
            End If
        Catch ex As NullReferenceException
            lbl_Gannen.Text = "元年取得エラー"
        End Try
        ' 最後に和暦を表示
        If ret = "令和" AndAlso jcalendar.GetYear(DateAndTime.Now) = 1 Then
            '令和（1 年目）
            ' The registry text replaces the era year. For example, on 2019-05-01 with "元年" set,
            ' the format "令和元年M月d日" gives "令和元年5月1日".
            lbl_wareki.Text = "現在の和暦日付： " + DateAndTime.Now.ToString("令和" + value + "M月d日", cjp)
        Else
            '平成の場合
            ' With JapaneseCalendar on cjp, "gg" gives the era name and "y" the era year. For
            ' example, 2020-01-05 gives "令和2年01月05日".
            lbl_wareki.Text = "現在の和暦日付： " + DateAndTime.Now.ToString("ggy年MM月dd日", cjp)
        End If
    End Sub

    '└,リンク----------------------------------------------------
    Private Sub PictureBox1_Click(ByVal sender As System.Object,
                                  ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Starts the page with the system's default handler for the address.
        System.Diagnostics.Process.Start("https://www.vendor-site.example")
    End Sub

    Private Sub lbl_info2_Click(ByVal sender As System.Object,
                                ByVal e As System.EventArgs) Handles lbl_info2.Click
        System.Diagnostics.Process.Start("https://www.era-tool.example/offer/index.html")
    End Sub

End Class
