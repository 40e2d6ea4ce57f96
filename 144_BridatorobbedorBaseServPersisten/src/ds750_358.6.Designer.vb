Option Strict Off
Option Explicit On

Partial Public Class ds750_358
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_358Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        '''<summary>
        '''Gets or sets the value of the row corresponding to column G22_VarDimVal35.
        '''</summary>
        Public Property G22_VarDimVal35 As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal35Column), Me.dt750_358.G22_VarDimVal35Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_358.G22_VarDimVal35Column), value, Me.dt750_358.G22_VarDimVal35Column.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Gets the value of the row corresponding to column G22_VarDimVal35.
        '''</summary>
        Public ReadOnly Property G22_VarDimVal35(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal35Column), Me.dt750_358.G22_VarDimVal35Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Gets or sets the value of the row corresponding to column G22_VarDimCod36.
        '''</summary>
        Public Property G22_VarDimCod36 As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_358.G22_VarDimCod36Column), Me.dt750_358.G22_VarDimCod36Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(MyBase.Item(Me.dt750_358.G22_VarDimCod36Column), value, Me.dt750_358.G22_VarDimCod36Column.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Gets or sets the value of the row corresponding to column G22_VarDimVal36.
        '''</summary>
        Public Property G22_VarDimVal36 As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal36Column), Me.dt750_358.G22_VarDimVal36Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_358.G22_VarDimVal36Column), value, Me.dt750_358.G22_VarDimVal36Column.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Gets the value of the row corresponding to column G22_VarDimVal36.
        '''</summary>
        Public ReadOnly Property G22_VarDimVal36(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal36Column), Me.dt750_358.G22_VarDimVal36Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Gets or sets the value of the row corresponding to column G22_VarDimCod37.
        '''</summary>
        Public Property G22_VarDimCod37 As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_358.G22_VarDimCod37Column), Me.dt750_358.G22_VarDimCod37Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(MyBase.Item(Me.dt750_358.G22_VarDimCod37Column), value, Me.dt750_358.G22_VarDimCod37Column.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Gets or sets the value of the row corresponding to column G22_VarDimVal37.
        '''</summary>
        Public Property G22_VarDimVal37 As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal37Column), Me.dt750_358.G22_VarDimVal37Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_358.G22_VarDimVal37Column), value, Me.dt750_358.G22_VarDimVal37Column.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Gets the value of the row corresponding to column G22_VarDimVal37.
        '''</summary>
        Public ReadOnly Property G22_VarDimVal37(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal37Column), Me.dt750_358.G22_VarDimVal37Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Gets or sets the value of the row corresponding to column G22_VarDimCod38.
        '''</summary>
        Public Property G22_VarDimCod38 As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_358.G22_VarDimCod38Column), Me.dt750_358.G22_VarDimCod38Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(MyBase.Item(Me.dt750_358.G22_VarDimCod38Column), value, Me.dt750_358.G22_VarDimCod38Column.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Gets or sets the value of the row corresponding to column G22_VarDimVal38.
        '''</summary>
        Public Property G22_VarDimVal38 As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal38Column), Me.dt750_358.G22_VarDimVal38Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_358.G22_VarDimVal38Column), value, Me.dt750_358.G22_VarDimVal38Column.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Gets the value of the row corresponding to column G22_VarDimVal38.
        '''</summary>
        Public ReadOnly Property G22_VarDimVal38(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal38Column), Me.dt750_358.G22_VarDimVal38Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Gets or sets the value of the row corresponding to column G22_VarDimCod40.
        '''</summary>
        Public Property G22_VarDimCod40 As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_358.G22_VarDimCod40Column), Me.dt750_358.G22_VarDimCod40Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(MyBase.Item(Me.dt750_358.G22_VarDimCod40Column), value, Me.dt750_358.G22_VarDimCod40Column.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Gets or sets the value of the row corresponding to column G22_VarDimVal40.
        '''</summary>
        Public Property G22_VarDimVal40 As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal40Column), Me.dt750_358.G22_VarDimVal40Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_358.G22_VarDimVal40Column), value, Me.dt750_358.G22_VarDimVal40Column.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Gets the value of the row corresponding to column G22_VarDimVal40.
        '''</summary>
        Public ReadOnly Property G22_VarDimVal40(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal40Column), Me.dt750_358.G22_VarDimVal40Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Gets or sets the value of the row corresponding to column G22_VarDimCod41.
        '''</summary>
        Public Property G22_VarDimCod41 As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_358.G22_VarDimCod41Column), Me.dt750_358.G22_VarDimCod41Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(MyBase.Item(Me.dt750_358.G22_VarDimCod41Column), value, Me.dt750_358.G22_VarDimCod41Column.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Gets or sets the value of the row corresponding to column G22_VarDimVal41.
        '''</summary>
        Public Property G22_VarDimVal41 As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal41Column), Me.dt750_358.G22_VarDimVal41Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_358.G22_VarDimVal41Column), value, Me.dt750_358.G22_VarDimVal41Column.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Gets the value of the row corresponding to column G22_VarDimVal41.
        '''</summary>
        Public ReadOnly Property G22_VarDimVal41(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal41Column), Me.dt750_358.G22_VarDimVal41Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Gets or sets the value of the row corresponding to column G22_VarDimCod42.
        '''</summary>
        Public Property G22_VarDimCod42 As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_358.G22_VarDimCod42Column), Me.dt750_358.G22_VarDimCod42Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(MyBase.Item(Me.dt750_358.G22_VarDimCod42Column), value, Me.dt750_358.G22_VarDimCod42Column.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Gets or sets the value of the row corresponding to column G22_VarDimVal42.
        '''</summary>
        Public Property G22_VarDimVal42 As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal42Column), Me.dt750_358.G22_VarDimVal42Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_358.G22_VarDimVal42Column), value, Me.dt750_358.G22_VarDimVal42Column.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Gets the value of the row corresponding to column G22_VarDimVal42.
        '''</summary>
        Public ReadOnly Property G22_VarDimVal42(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal42Column), Me.dt750_358.G22_VarDimVal42Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Gets or sets the value of the row corresponding to column G22_VarDimCod43.
        '''</summary>
        Public Property G22_VarDimCod43 As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_358.G22_VarDimCod43Column), Me.dt750_358.G22_VarDimCod43Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(MyBase.Item(Me.dt750_358.G22_VarDimCod43Column), value, Me.dt750_358.G22_VarDimCod43Column.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Gets or sets the value of the row corresponding to column G22_VarDimVal43.
        '''</summary>
        Public Property G22_VarDimVal43 As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal43Column), Me.dt750_358.G22_VarDimVal43Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_358.G22_VarDimVal43Column), value, Me.dt750_358.G22_VarDimVal43Column.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Gets the value of the row corresponding to column G22_VarDimVal43.
        '''</summary>
        Public ReadOnly Property G22_VarDimVal43(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal43Column), Me.dt750_358.G22_VarDimVal43Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Gets or sets the value of the row corresponding to column G22_VarDimCod44.
        '''</summary>
        Public Property G22_VarDimCod44 As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_358.G22_VarDimCod44Column), Me.dt750_358.G22_VarDimCod44Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(MyBase.Item(Me.dt750_358.G22_VarDimCod44Column), value, Me.dt750_358.G22_VarDimCod44Column.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Gets or sets the value of the row corresponding to column G22_VarDimVal44.
        '''</summary>
        Public Property G22_VarDimVal44 As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal44Column), Me.dt750_358.G22_VarDimVal44Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_358.G22_VarDimVal44Column), value, Me.dt750_358.G22_VarDimVal44Column.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Gets the value of the row corresponding to column G22_VarDimVal44.
        '''</summary>
        Public ReadOnly Property G22_VarDimVal44(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal44Column), Me.dt750_358.G22_VarDimVal44Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Gets or sets the value of the row corresponding to column G22_VarDimCod45.
        '''</summary>
        Public Property G22_VarDimCod45 As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_358.G22_VarDimCod45Column), Me.dt750_358.G22_VarDimCod45Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(MyBase.Item(Me.dt750_358.G22_VarDimCod45Column), value, Me.dt750_358.G22_VarDimCod45Column.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Gets or sets the value of the row corresponding to column G22_VarDimVal45.
        '''</summary>
        Public Property G22_VarDimVal45 As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal45Column), Me.dt750_358.G22_VarDimVal45Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_358.G22_VarDimVal45Column), value, Me.dt750_358.G22_VarDimVal45Column.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Gets the value of the row corresponding to column G22_VarDimVal45.
        '''</summary>
        Public ReadOnly Property G22_VarDimVal45(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal45Column), Me.dt750_358.G22_VarDimVal45Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Gets or sets the value of the row corresponding to column G22_VarDimCod46.
        '''</summary>
        Public Property G22_VarDimCod46 As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_358.G22_VarDimCod46Column), Me.dt750_358.G22_VarDimCod46Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(MyBase.Item(Me.dt750_358.G22_VarDimCod46Column), value, Me.dt750_358.G22_VarDimCod46Column.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Gets or sets the value of the row corresponding to column G22_VarDimVal46.
        '''</summary>
        Public Property G22_VarDimVal46 As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal46Column), Me.dt750_358.G22_VarDimVal46Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_358.G22_VarDimVal46Column), value, Me.dt750_358.G22_VarDimVal46Column.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Gets the value of the row corresponding to column G22_VarDimVal46.
        '''</summary>
        Public ReadOnly Property G22_VarDimVal46(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal46Column), Me.dt750_358.G22_VarDimVal46Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Gets or sets the value of the row corresponding to column G22_VarDimCod47.
        '''</summary>
        Public Property G22_VarDimCod47 As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_358.G22_VarDimCod47Column), Me.dt750_358.G22_VarDimCod47Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(MyBase.Item(Me.dt750_358.G22_VarDimCod47Column), value, Me.dt750_358.G22_VarDimCod47Column.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Gets or sets the value of the row corresponding to column G22_VarDimVal47.
        '''</summary>
        Public Property G22_VarDimVal47 As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal47Column), Me.dt750_358.G22_VarDimVal47Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_358.G22_VarDimVal47Column), value, Me.dt750_358.G22_VarDimVal47Column.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Gets the value of the row corresponding to column G22_VarDimVal47.
        '''</summary>
        Public ReadOnly Property G22_VarDimVal47(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal47Column), Me.dt750_358.G22_VarDimVal47Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Gets or sets the value of the row corresponding to column G22_VarDimCod99.
        '''</summary>
        Public Property G22_VarDimCod99 As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_358.G22_VarDimCod99Column), Me.dt750_358.G22_VarDimCod99Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(MyBase.Item(Me.dt750_358.G22_VarDimCod99Column), value, Me.dt750_358.G22_VarDimCod99Column.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Gets or sets the value of the row corresponding to column G22_VarDimVal99.
        '''</summary>
        Public Property G22_VarDimVal99 As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal99Column), Me.dt750_358.G22_VarDimVal99Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_358.G22_VarDimVal99Column), value, Me.dt750_358.G22_VarDimVal99Column.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Gets the value of the row corresponding to column G22_VarDimVal99.
        '''</summary>
        Public ReadOnly Property G22_VarDimVal99(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal99Column), Me.dt750_358.G22_VarDimVal99Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Gets or sets the value of the row corresponding to column G22_TotAltriCompNeg.
        '''</summary>
        Public Property G22_TotAltriCompNeg As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_TotAltriCompNegColumn), Me.dt750_358.G22_TotAltriCompNegColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_358.G22_TotAltriCompNegColumn), value, Me.dt750_358.G22_TotAltriCompNegColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Gets the value of the row corresponding to column G22_TotAltriCompNeg.
        '''</summary>
        Public ReadOnly Property G22_TotAltriCompNeg(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_TotAltriCompNegColumn), Me.dt750_358.G22_TotAltriCompNegColumn.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Gets or sets the value of the row corresponding to column G23_BonusCap.
        '''</summary>
        Public Property G23_BonusCap As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G23_BonusCapColumn), Me.dt750_358.G23_BonusCapColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_358.G23_BonusCapColumn), value, Me.dt750_358.G23_BonusCapColumn.ColumnName)
            End Set
        End Property

    End Class

End Class
