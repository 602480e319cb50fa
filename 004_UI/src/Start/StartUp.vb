Imports System.Configuration

Namespace UI

    ''' <summary>
    ''' プログラムの開始。設定からログイン事業所を決めて、メニューを表示します。
    ''' </summary>
    Public Module StartUp

        <STAThread()>
        Public Sub Main()
            Application.EnableVisualStyles()
            Application.SetCompatibleTextRenderingDefault(False)
            ' The login office number comes from the LoginOfficeNo app setting and is handed to
            ' the office ledger before the menu is created, so it is already set when any list
            ' screen is opened.
            Business.Ledger.MOffice.OfficeLedger.GetInstance().SetLoginOfficeNo(ConfigurationManager.AppSettings("LoginOfficeNo"))
            Application.Run(New MenuForm())
        End Sub

    End Module

    ''' <summary>
    ''' メニュー。給付管理票・様式第七・様式第七の二・様式第七の三の一覧画面を、メニューを Owner として開きます
    ''' （台帳画面は一覧画面の Owner の下に開かれます）。閉じる時は開いている画面に問い合わせます。
    ''' </summary>
    Public Class MenuForm
        Inherits Form
        Implements IUIObserver

        Public Sub New()
            Me.Text = "簡易入力ソフト　メニュー"
            Me.ClientSize = New Size(320, 230)
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.FormBorderStyle = FormBorderStyle.FixedSingle
            Me.MaximizeBox = False
            ' Each entry gets an Action that builds its list screen, makes the menu its Owner and
            ' shows it with the menu as IUIObserver, so the screen can call Done to bring the menu
            ' back to the front.
            AddEntry("給付管理票", 0, Sub()
                                         Dim screen As New Benefit.BenefitUserListControl()
                                         screen.Owner = Me
                                         screen.Show(CType(Me, IUIObserver))
                                     End Sub)
            ' Form 7 and Form 7-2 use the same list screen class and differ only in the service
            ' kind code given to OpenSeven.
            AddEntry("様式第七", 1, Sub() OpenSeven("43"))
            AddEntry("様式第七の二", 2, Sub() OpenSeven("46"))
            AddEntry("様式第七の三", 3, Sub()
                                           Dim screen As New Benefit.InvoiceSevenSOUserListControl()
                                           screen.Owner = Me
                                           screen.Show(CType(Me, IUIObserver))
                                       End Sub)
        End Sub

        Private Sub AddEntry(ByVal text As String, ByVal index As Integer, ByVal open As Action)
            Dim button As New Button()
            button.Text = text
            button.Name = "btn_Menu" & index
            ' Buttons are stacked 50 pixels apart starting at y 20, so index 3 sits at y 170 and
            ' ends at 210, inside the 230-pixel client height.
            button.SetBounds(40, 20 + index * 50, 240, 40)
            AddHandler button.Click, Sub() open()
            Me.Controls.Add(button)
        End Sub

        Private Sub OpenSeven(ByVal serviceKindCode As String)
            Dim screen As New Benefit.InvoiceSevenUserListControl()
            screen.serviceKindCode = serviceKindCode
            screen.Owner = Me
            screen.Show(CType(Me, IUIObserver))
        End Sub

        ''' <summary>画面が閉じられた時、メニューに戻ります。</summary>
        Public Sub Done() Implements IUIObserver.Done
            Me.Activate()
        End Sub

        Protected Overrides Sub OnFormClosing(ByVal e As FormClosingEventArgs)
            ' Each open form that implements IMenuClosingHandler is asked in turn. The first one
            ' that sets e.Cancel ends the loop, and the base handler is skipped, so the menu stays
            ' open.
            For Each handler As IMenuClosingHandler In Application.OpenForms.OfType(Of IMenuClosingHandler)().ToList()
                handler.DoHandle(e)
                If e.Cancel Then Return
            Next
            MyBase.OnFormClosing(e)
        End Sub

    End Class

End Namespace
