Namespace Business.Benefit

    ''' <summary>
    ''' ビジネスオブジェクトのデータベースアクセス共通処理です。
    ''' 接続は呼び出し毎にDAO.ConnectionFactoryから取得して必ず閉じ、書込みは一つのトランザクションで行います。
    ''' 例外はBusinessException（DAOExceptionはその派生）として上げます（画面はBusinessExceptionを表示します）。
    ''' </summary>
    Friend NotInheritable Class BusinessDataAccess

        Private Sub New()
        End Sub

        ''' <summary>
        ''' 接続を開いて読込み処理を行います。
        ''' </summary>
        ''' <param name="find">読込み処理</param>
        ''' <returns>読込み処理の結果</returns>
        Friend Shared Function Read(Of T)(ByVal find As Func(Of IDbConnection, T)) As T

            Dim conn As IDbConnection = Nothing

            Try
                conn = Global.DAO.ConnectionFactory.GetOpenConnection()
                Return find(conn)

            Catch ex As Exception
                Throw ToBusinessException(ex)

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
        Friend Shared Sub Write(ByVal read As Action(Of IDbConnection), ByVal write As Action(Of IDbTransaction))

            Dim conn As IDbConnection = Nothing
            Dim tx As IDbTransaction = Nothing

            Try
                conn = Global.DAO.ConnectionFactory.GetOpenConnection()
                If read IsNot Nothing Then read(conn)

                tx = conn.BeginTransaction()
                write(tx)
                tx.Commit()

            Catch ex As Exception
                If tx IsNot Nothing Then tx.Rollback()
                Throw ToBusinessException(ex)

            Finally
                If conn IsNot Nothing Then conn.Close()
            End Try

        End Sub

        ''' <summary>
        ''' 例外をBusinessExceptionにします。BusinessException（DAOExceptionを含む）はそのまま、その他の例外はログを出力してEKB001で包みます。
        ''' </summary>
        Private Shared Function ToBusinessException(ByVal ex As Exception) As BusinessException

            If TypeOf ex Is BusinessException Then
                Return DirectCast(ex, BusinessException)
            End If

            Global.Util.Logger.LogUtil.WriteLog(ex, Nothing)
            Return New BusinessException(Global.Util.Resource.UIMessageResource.GetInstance().GetUIMessage("EKB001").GetMessage(), ex)

        End Function

    End Class

End Namespace
