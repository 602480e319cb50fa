Imports System.Text.RegularExpressions

Namespace CustomControl

    ''' <summary>
    ''' 年月入力コントロール。値は西暦年月 "yyyyMM" で持ち、和暦（Util.DateUtil.ToJapaneseMonth の書式、
    ''' 例 "令和06年04月"）または西暦（例 "2024年04月"）で表示する。
    ''' 入力は和暦（"R06.04" なども可）、"yyyyMM"、"yyyy/MM" を受け付け、◀ ▶ ボタンと上下キーで月を送る。
    ''' </summary>
    Public Class CustomDateTime
        Inherits UserControl

        ''' <summary>表示書式（値はどの書式でも年月）</summary>
        Public Enum FormatType
            年月日
            YMDDate
            YYYYNENMM
            YearMonth
        End Enum

        Private ReadOnly txt As New TextBox()
        Private ReadOnly btnPrev As New Button()
        Private ReadOnly btnNext As New Button()
        ''' <summary>
        ''' The field starts as the enum's first member, which is neither AD nor DefaultGreg, so a
        ''' new control shows months in the Japanese era form.
        ''' </summary>
        Private _calendarType As JapaneseCalendarInfo.JapaneseCalendarGetType

        Public Sub New()
            btnPrev.Text = "◀"
            btnNext.Text = "▶"
            For Each b As Button In New Button() {btnPrev, btnNext}
                b.Dock = DockStyle.Right
                b.Width = 20
                ' With TabStop off, Tab skips the two buttons and goes straight past the control;
                ' months are stepped with the mouse or the Up and Down keys.
                b.TabStop = False
                b.FlatStyle = FlatStyle.Flat
                b.Font = New Font(FontFamily.GenericSansSerif, 6.0!)
            Next
            ' The text box fills whatever space the two right-docked buttons leave.
            txt.Dock = DockStyle.Fill
            Controls.Add(txt)
            Controls.Add(btnPrev)
            Controls.Add(btnNext)
            AddHandler btnPrev.Click, Sub(sender As Object, e As EventArgs) StepMonth(-1)
            AddHandler btnNext.Click, Sub(sender As Object, e As EventArgs) StepMonth(1)
            AddHandler txt.KeyDown, AddressOf Txt_KeyDown
            ' When focus leaves the text box, a readable entry is rewritten in display form;
            ' unreadable text is left exactly as typed.
            AddHandler txt.Leave, Sub(sender As Object, e As EventArgs) Redisplay()
        End Sub

        ''' <summary>暦の種類（AD・DefaultGreg は西暦表示）</summary>
        Public Property CalendarType As JapaneseCalendarInfo.JapaneseCalendarGetType
            Get
                Return _calendarType
            End Get
            Set(ByVal value As JapaneseCalendarInfo.JapaneseCalendarGetType)
                _calendarType = value
                ' Setting the type redraws the current value at once in the new form, for example
                ' switching from the era form to "2024年04月".
                Redisplay()
            End Set
        End Property

        ''' <summary>表示書式</summary>
        Public Property Format As FormatType

        ''' <summary>空の時に ◀ ▶ で最初に出す日付（"yyyyMMdd"、空なら当月）</summary>
        Public Property InitialDate As String = ""

        ''' <summary>入力欄の背景色（エラー時ピンク）</summary>
        Public Property ComboColor As Color
            Get
                ' ComboColor is the inner text box's colour; the user control's own BackColor does
                ' not change.
                Return txt.BackColor
            End Get
            Set(ByVal value As Color)
                txt.BackColor = value
            End Set
        End Property

        ''' <summary>西暦年月 "yyyyMM"。未入力・読めない値は ""、"" を設定すると空にする（和暦・"yyyyMMdd" も設定できる）。</summary>
        Public Property DominicalDate As String
            Get
                ' Each read parses the text as it stands now, so the value reflects what the user
                ' has typed, not what was last assigned.
                Return Parse(txt.Text)
            End Get
            Set(ByVal value As String)
                Dim month As String = If(String.IsNullOrEmpty(value), "", Global.Util.DateUtil.ToDominicalMonth(value))
                txt.Text = If(month.Length = 0, "", Display(month))
            End Set
        End Property

        ''' <summary>和暦年月（Util.DateUtil.ToJapaneseMonth の書式）。未入力は ""。</summary>
        Public Property JapaneseDate As String
            Get
                ' The value comes from DominicalDate, so empty or unreadable text gives "" rather
                ' than a conversion of bad input.
                Dim month As String = DominicalDate
                Return If(month.Length = 0, "", Global.Util.DateUtil.ToJapaneseMonth(month))
            End Get
            Set(ByVal value As String)
                ' The setter delegates to DominicalDate, so a Western "yyyyMM" value is accepted
                ' here as well.
                DominicalDate = value
            End Set
        End Property

        ''' <summary>入力値（和暦年月、JapaneseDate と同じ）</summary>
        Public ReadOnly Property DateValue As String
            Get
                Return JapaneseDate
            End Get
        End Property

        ''' <summary>フォーカスは入力欄へ</summary>
        Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
            MyBase.OnGotFocus(e)
            ' Focus given to the control is passed on to the text box, so keystrokes land in the
            ' entry field.
            txt.Focus()
        End Sub

        Private Sub Txt_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            ' Up moves forward one month and Down moves back one. Setting Handled keeps the text
            ' box from also acting on the key.
            If e.KeyCode = Keys.Up Then
                StepMonth(1)
                e.Handled = True
            ElseIf e.KeyCode = Keys.Down Then
                StepMonth(-1)
                e.Handled = True
            End If
        End Sub

        ''' <summary>月を送る。空なら InitialDate（無ければ当月）を出す。</summary>
        Private Sub StepMonth(ByVal months As Integer)
            Dim month As String = DominicalDate
            If month.Length = 0 Then
                ' When the box is empty, the first press shows the start month without stepping. A
                ' non-empty InitialDate must have at least six characters; the first six are taken
                ' as "yyyyMM".
                month = If(String.IsNullOrEmpty(InitialDate), Date.Today.ToString("yyyyMM"), InitialDate.Substring(0, 6))
            Else
                ' The date is built on the first of the month, so AddMonths carries across years.
                ' For example, "202412" plus 1 gives "202501".
                month = New Date(CInt(month.Substring(0, 4)), CInt(month.Substring(4, 2)), 1).AddMonths(months).ToString("yyyyMM")
            End If
            DominicalDate = month
            ' The text is selected so that the next typed entry replaces the month.
            txt.SelectAll()
        End Sub

        ''' <summary>読める入力なら表示の書式に直す。</summary>
        Private Sub Redisplay()
            Dim month As String = Parse(txt.Text)
            ' Unreadable text is kept so the user can correct it, even though DominicalDate reads
            ' it as "".
            If month.Length > 0 Then txt.Text = Display(month)
        End Sub

        ''' <summary>入力文字列を "yyyyMM" にする（和暦、"yyyyMM"、"yyyy年MM月" など。読めなければ ""）。</summary>
        Private Shared Function Parse(ByVal text As String) As String
            If text.Trim().Length = 0 Then Return ""
            Dim month As String = Global.Util.DateUtil.ToDominicalMonth(text)
            If month.Length = 0 Then
                ' This fallback runs only when the first conversion gives "". It keeps only the
                ' digits, so "2024/4" gives "20244". Five digits are read as a year plus a
                ' one-digit month and padded to "202404".
                Dim digits As String = Regex.Replace(text, "[^0-9]", "")
                If digits.Length = 5 Then digits = digits.Insert(4, "0")
                ' In this fallback, a digit string of any other length leaves the result "". For
                ' example, "20240415" is not read here.
                If digits.Length = 6 Then month = Global.Util.DateUtil.ToDominicalMonth(digits)
            End If
            Return month
        End Function

        ''' <summary>"yyyyMM" を表示の書式にする。</summary>
        Private Function Display(ByVal month As String) As String
            ' Only AD and DefaultGreg produce the Western form; every other calendar type uses the
            ' era format.
            If _calendarType = JapaneseCalendarInfo.JapaneseCalendarGetType.AD OrElse
               _calendarType = JapaneseCalendarInfo.JapaneseCalendarGetType.DefaultGreg Then
                ' For example, "202404" becomes "2024年04月", which Parse can read back.
                Return month.Substring(0, 4) & "年" & month.Substring(4, 2) & "月"
            End If
            Return Global.Util.DateUtil.ToJapaneseMonth(month)
        End Function

    End Class

End Namespace
