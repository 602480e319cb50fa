Namespace Business

    ''' <summary>
    ''' ビジネスオブジェクト（台帳・マスタ・帳票）のデータベースアクセス共通処理です。
    ''' 接続は呼び出し毎にDAO.ConnectionFactoryから取得して必ず閉じ、書込みは一つのトランザクションで行います。
    ''' 例外はBusinessException（DAOExceptionはその派生）として上げます（画面はBusinessExceptionを表示します）。
    ''' </summary>
    Public NotInheritable Class BusinessDataAccess

        ''' <summary>
        ''' The constructor is private, so the class is used only through its shared Read and Write
        ''' methods.
        ''' </summary>
        Private Sub New()
        End Sub

        ''' <summary>
        ''' 接続を開いて読込み処理を行います。
        ''' </summary>
        ''' <param name="find">読込み処理</param>
        ''' <param name="key">エラー時にログへ出す検索キー</param>
        ''' <returns>読込み処理の結果</returns>
        Public Shared Function Read(Of T)(ByVal find As Func(Of IDbConnection, T), Optional ByVal key As String = Nothing) As T

            ' Declared outside the Try so that Finally can close it. It stays Nothing if
            ' GetOpenConnection throws, and then Finally skips Close.
            Dim conn As IDbConnection = Nothing

            Try
                conn = Global.DAO.ConnectionFactory.GetOpenConnection()
                ' The result is returned only after Finally has closed conn, so find must finish
                ' all its reading before it returns.
                Return find(conn)

            Catch ex As BusinessException
                ' BusinessException and its subclasses, including DAOException, pass through
                ' unchanged, without being wrapped or logged a second time.
                Throw

            Catch ex As Exception
                ' Any other exception, including EntityNotFoundException, becomes an EKB001
                ' BusinessException, and key goes to the log as the message.
                Throw ToBusinessException(ex, key)

            Finally
                If conn IsNot Nothing Then conn.Close()
            End Try

        End Function

        ''' <summary>
        ''' 接続を開き、読込み処理(read)の後、書込み処理(write)を一つのトランザクションで行います。
        ''' 読込みはトランザクション開始前に行います（開始後のコマンドはトランザクションに登録が必要なため）。
        ''' </summary>
        ''' <param name="read">書込み前の読込み処理（不要な場合Nothing）</param>
        ''' <param name="write">書込み処理</param>
        Public Shared Sub Write(ByVal read As Action(Of IDbConnection), ByVal write As Action(Of IDbTransaction))

            Dim conn As IDbConnection = Nothing
            Dim tx As IDbTransaction = Nothing

            Try
                conn = Global.DAO.ConnectionFactory.GetOpenConnection()
                ' The read step is optional and runs on the bare connection, with no transaction
                ' attached.
                If read IsNot Nothing Then read(conn)

                ' The transaction starts only after read has finished, so only write's commands
                ' must be enlisted in tx.
                tx = conn.BeginTransaction()
                write(tx)
                tx.Commit()

            Catch ex As Exception
                ' tx is still Nothing when the connection or read step failed, so a rollback
                ' happens only once a transaction has begun.
                If tx IsNot Nothing Then tx.Rollback()
                If TypeOf ex Is BusinessException Then Throw
                ' Write has no search key, so a wrapped failure is logged with a Nothing message.
                Throw ToBusinessException(ex, Nothing)

            Finally
                If conn IsNot Nothing Then conn.Close()
            End Try

        End Sub

        ''' <summary>
        ''' 業務例外以外の例外をEKB001の業務例外で包みます。該当なし（EntityNotFoundException）以外はログを出力します。
        ''' </summary>
        Private Shared Function ToBusinessException(ByVal ex As Exception, ByVal key As String) As BusinessException

            ' A not-found exception is wrapped without a log entry, while every other wrapped
            ' exception is logged together with the key.
            If Not TypeOf ex Is Global.DAO.EntityNotFoundException Then
                Global.Util.Logger.LogUtil.WriteLog(ex, key)
            End If
            ' The original exception is kept as InnerException, and the screen shows the EKB001
            ' text.
            Return New BusinessException(Global.Util.Resource.UIMessageResource.GetInstance().GetUIMessage("EKB001").GetMessage(), ex)

        End Function

    End Class

End Namespace
