Namespace UI

    ''' <summary>コンボボックスの表示モード</summary>
    Public Enum ComboBoxDisplayMode As Short
        Clear = 0
        Edit = 1
        Reference = 2
        EditInSpread = 3
    End Enum

    ''' <summary>一覧（スプレッド）の選択モード。参照は編集と同じく一覧を使用可にする。</summary>
    Public Enum SpreadSelectMode As Short
        Clear = 0
        Edit = 1
        ''' <summary>
        ''' Reference has the same value 1 as Edit, so the two compare equal and cannot be told
        ''' apart at run time. In a Select Case on this enum, whichever of the two is listed first
        ''' is the one that matches.
        ''' </summary>
        Reference = 1
    End Enum

    ''' <summary>一覧タブ（0:作成対象一覧）</summary>
    Public Enum SpreadTabIndex
        Prev = 0
    End Enum

    ''' <summary>コンボボックスの選択位置（1:あり）</summary>
    Public Enum SelectIndex
        Selected = 1
    End Enum

    ''' <summary>給付管理票入力の画面モード</summary>
    Public Enum ControlMode
        Mode_0_KyufuCreation = 0
        Mode_1_KyufuEdit = 1
        Mode_2_KyufuReferenceUntransmission = 2
    End Enum

End Namespace

Namespace UI.Lib.Constant

    ''' <summary>画面部品の制御モード</summary>
    Public Enum ComponentMode As Short
        ''' <summary>
        ''' Start is 0, so it is the value of any ComponentMode field or variable that was never
        ''' set.
        ''' </summary>
        Start = 0
        End_Execution_PreprocessStart = 1
        Stop_Execution_PreprocessEnd_Before_PreprocessEnd_After = 2
    End Enum

End Namespace
