Imports CustomControl

Namespace UI

    ''' <summary>
    ''' 画面共通の入力チェック。エラーのコントロールをピンクにして InvalidDataException を投げ、
    ''' 正しければ白に戻す。
    ''' </summary>
    Public NotInheritable Class UIDataValidator

        ''' <summary>総合事業の開始年月（平成27年4月）</summary>
        Private Const SOStartMonth As String = "201504"

        ''' <summary>
        ''' The private constructor keeps the class from being created, so every check is called
        ''' through the Shared members.
        ''' </summary>
        Private Sub New()
        End Sub

        ''' <summary>
        ''' 必須チェック（年月は未入力・読めない値、コンボボックスは未選択、その他は空白のみ）
        ''' </summary>
        Public Shared Sub CheckRequire(ByVal control As Control)
            Dim empty As Boolean
            If TypeOf control Is CustomDateTime Then
                ' DominicalDate returns "" both for empty text and for text it cannot read as a
                ' month, so unreadable input fails as missing with WKN001.
                empty = DirectCast(control, CustomDateTime).DominicalDate.Equals(String.Empty)
            ElseIf TypeOf control Is ComboBox Then
                empty = DirectCast(control, ComboBox).SelectedIndex < 0
            Else
                empty = control.Text.Trim().Equals(String.Empty)
            End If
            Check(Not empty, control, "WKN001", Nothing)
        End Sub

        ''' <summary>未来日チェック（当月より後の年月はエラー）</summary>
        Public Shared Sub ChackDayOfFuture(ByVal dateBox As CustomDateTime)
            ' The check compares fixed-width "yyyyMM" strings, so string order matches month order
            ' (for example "202405" <= "202406"). An empty value "" sorts before every month and
            ' passes here, so CheckRequire has to run first to catch missing input.
            Check(dateBox.DominicalDate <= Date.Today.ToString("yyyyMM"), dateBox, "WKN002", Nothing)
        End Sub

        ''' <summary>最古年月チェック（当月の5年前より前の年月はエラー）</summary>
        Public Shared Sub ChackDayOfMinYearsFormer(ByVal dateBox As CustomDateTime)
            ' Because "" sorts before any month, an empty box fails this check with WKN003.
            Check(dateBox.DominicalDate >= MinMonth(), dateBox, "WKN003", Nothing)
        End Sub

        ''' <summary>総合事業の最古年月チェック（5年前より前、または総合事業の開始前の年月はエラー）</summary>
        Public Shared Sub ChackSODayOfMinYearsFormer(ByVal dateBox As CustomDateTime)
            Dim min As String = MinMonth()
            ' The lower bound is raised when five years back is earlier than the start month. For
            ' example, a current month of 2019-06 gives "201406", which is raised to "201504".
            If min < SOStartMonth Then min = SOStartMonth
            Check(dateBox.DominicalDate >= min, dateBox, "WKN004", Nothing)
        End Sub

        ''' <summary>
        ''' 期間チェック（開始 ≦ 終了）。names は (終了の項目名, 開始の項目名) でメッセージに入る。
        ''' </summary>
        Public Shared Sub CheckRange(ByVal fromBox As CustomDateTime, ByVal toBox As CustomDateTime, ByVal names As String())
            ' The error is tied to toBox, so the end field turns pink. Equal months pass. An empty
            ' fromBox always passes, while an empty toBox fails whenever fromBox holds a month.
            Check(fromBox.DominicalDate <= toBox.DominicalDate, toBox, "WKN005", names)
        End Sub

        ''' <summary>当月の5年前の年月</summary>
        Private Shared Function MinMonth() As String
            ' The current date minus five years is cut down to its month, so the limit moves
            ' forward each month.
            Return Date.Today.AddYears(-5).ToString("yyyyMM")
        End Function

        ''' <summary>結果でコントロールの色を変え、エラーなら例外を投げる。</summary>
        Private Shared Sub Check(ByVal ok As Boolean, ByVal control As Control, ByVal code As String, ByVal params As String())
            ' Setting white on success clears any pink left on the same control by an earlier
            ' failed check.
            Dim color As Color = If(ok, Color.White, Color.Pink)
            If TypeOf control Is CustomDateTime Then
                ' For CustomDateTime the colour goes through ComboColor to its inner text box,
                ' because the user control's own BackColor is not the part that shows the entry.
                DirectCast(control, CustomDateTime).ComboColor = color
            Else
                control.BackColor = color
            End If
            ' The colour is set before the throw, so the control stays pink even when the caller
            ' catches the exception.
            If Not ok Then
                Throw New InvalidDataException(code, params, control)
            End If
        End Sub

    End Class

End Namespace
