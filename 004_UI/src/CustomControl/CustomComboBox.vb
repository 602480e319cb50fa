Namespace CustomControl

    ''' <summary>
    ''' コード付きコンボボックス。表示文字列は Items、コードは SubItems（キーは Items.Add が返す位置）に持つ。
    ''' </summary>
    Public Class CustomComboBox
        Inherits ComboBox

        ''' <summary>入力文字種</summary>
        <Flags()> Public Enum DataType
            ''' <summary>
            ''' All and AllType share the value 0. Under Flags, Both is Alpha Or Number (1 Or 2 =
            ''' 3).
            ''' </summary>
            All = 0
            AllType = 0
            Alpha = 1
            Number = 2
            Both = 3
            共通 = 4
        End Enum

        Private _subItems As New Dictionary(Of Integer, Object)

        ''' <summary>項目の位置 → コード。Nothing を設定すると空にする。</summary>
        Public Property SubItems As Dictionary(Of Integer, Object)
            Get
                ' The getter returns the live dictionary, so callers change it in place; its keys
                ' are meant to be the positions returned by Items.Add.
                Return _subItems
            End Get
            Set(ByVal value As Dictionary(Of Integer, Object))
                ' Assigning Nothing stores a new empty dictionary, so the getter never returns
                ' Nothing.
                _subItems = If(value, New Dictionary(Of Integer, Object))
            End Set
        End Property

        ''' <summary>入力文字種</summary>
        Public Property AllowSpace As DataType

        ''' <summary>枠の色</summary>
        Public Property BorderColor As Color

        ''' <summary>
        ''' 項目の高さ。通常の描画では Windows と同じくフォントの高さで、設定値は使わない
        ''' （Mono では設定値がフォントの高さより低いと一覧の文字が描かれない）。
        ''' </summary>
        Public Shadows Property ItemHeight As Integer
            Get
                Return MyBase.ItemHeight
            End Get
            Set(ByVal value As Integer)
                ' In Normal draw mode the assigned value is dropped, and the getter keeps
                ' returning the base height.
                If DrawMode <> DrawMode.Normal Then MyBase.ItemHeight = value
            End Set
        End Property

        ''' <summary>項目とコードを全て消す。</summary>
        Public Sub Clear()
            ' Items and codes are cleared together, so no code stays keyed to a position that the
            ' next Items.Add will reuse.
            Items.Clear()
            _subItems.Clear()
        End Sub

    End Class

End Namespace
