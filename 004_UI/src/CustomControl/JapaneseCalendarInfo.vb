Namespace CustomControl

    ''' <summary>
    ''' 年月コントロール（CustomDateTime）の暦の種類。
    ''' </summary>
    Public Class JapaneseCalendarInfo

        ''' <summary>AD と DefaultGreg は西暦、他は和暦で表示する。</summary>
        Public Enum JapaneseCalendarGetType
            矢印
            左右
            YMonthCalendar
            ''' <summary>
            ''' Only this member and DefaultGreg make CustomDateTime show Western months; every
            ''' other member, including the default first one, gives the era form.
            ''' </summary>
            AD
            DefaultGreg
        End Enum

    End Class

End Namespace
