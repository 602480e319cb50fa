Namespace UI

    ''' <summary>
    ''' 共通情報クラス。画面名・参照モードと、台帳画面に渡すキーを持つ。
    ''' </summary>
    Public Class CommonInfo

        ''' <summary>画面名（FormName の定数）</summary>
        Public Property GamenName As String
        ''' <summary>参照モード</summary>
        Public Property IsReference As Boolean
        ''' <summary>事業所番号</summary>
        Public Property JigyoshoNo As String
        ''' <summary>利用者コード（被保険者番号）</summary>
        Public Property RiyousyaCode As String
        ''' <summary>保険者コード（保険者番号の末尾6桁）</summary>
        Public Property InsuranceCode As String
        ''' <summary>開始年月（和暦）</summary>
        Public Property KaisiNengetsu As String

    End Class

    ''' <summary>
    ''' 画面名。タイトルに表示する。
    ''' </summary>
    Public NotInheritable Class FormName

        ''' <summary>
        ''' Const values are compiled into the code that uses them, so changing one of these strings
        ''' also means rebuilding that code.
        ''' </summary>
        Public Const FormName_KYU As String = "給付管理票"
        Public Const FormName_Seven As String = "様式第七"
        Public Const FormName_Seven2 As String = "様式第七の二"
        ''' <summary>
        ''' These three form names share the prefix 様式第七, so a prefix match on that prefix finds all
        ''' three; compare whole strings to tell the forms apart.
        ''' </summary>
        Public Const FormName_SevenSO As String = "様式第七の三"

    End Class

End Namespace
