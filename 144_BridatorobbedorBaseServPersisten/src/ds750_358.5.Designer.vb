Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_358
    Inherits DataSetBase

    Partial Public Class _750_358Row
        Inherits DataRowBase

        Public ReadOnly Property G22_VarDimVal16(ByVal bolNegative As Boolean) As Long
            Get
                Return CType(MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal16Column), Me.dt750_358.G22_VarDimVal16Column.ColumnName, bolNegative), Long)
            End Get
        End Property

        Public Property G22_VarDimCod17() As String
            Get
                Return CType(MyBase.GetFieldString(MyBase.Item(Me.dt750_358.G22_VarDimCod17Column), Me.dt750_358.G22_VarDimCod17Column.ColumnName), String)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_358.G22_VarDimCod17Column), value, Me.dt750_358.G22_VarDimCod17Column.ColumnName)
            End Set
        End Property

        Public Property G22_VarDimVal17() As Long
            Get
                Return CType(MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal17Column), Me.dt750_358.G22_VarDimVal17Column.ColumnName, False), Long)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_358.G22_VarDimVal17Column), value, Me.dt750_358.G22_VarDimVal17Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G22_VarDimVal17(ByVal bolNegative As Boolean) As Long
            Get
                Return CType(MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal17Column), Me.dt750_358.G22_VarDimVal17Column.ColumnName, bolNegative), Long)
            End Get
        End Property

        Public Property G22_VarDimCod19() As String
            Get
                Return CType(MyBase.GetFieldString(MyBase.Item(Me.dt750_358.G22_VarDimCod19Column), Me.dt750_358.G22_VarDimCod19Column.ColumnName), String)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_358.G22_VarDimCod19Column), value, Me.dt750_358.G22_VarDimCod19Column.ColumnName)
            End Set
        End Property

        Public Property G22_VarDimVal19() As Long
            Get
                Return CType(MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal19Column), Me.dt750_358.G22_VarDimVal19Column.ColumnName, False), Long)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_358.G22_VarDimVal19Column), value, Me.dt750_358.G22_VarDimVal19Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G22_VarDimVal19(ByVal bolNegative As Boolean) As Long
            Get
                Return CType(MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal19Column), Me.dt750_358.G22_VarDimVal19Column.ColumnName, bolNegative), Long)
            End Get
        End Property

        Public Property G22_VarDimCod20() As String
            Get
                Return CType(MyBase.GetFieldString(MyBase.Item(Me.dt750_358.G22_VarDimCod20Column), Me.dt750_358.G22_VarDimCod20Column.ColumnName), String)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_358.G22_VarDimCod20Column), value, Me.dt750_358.G22_VarDimCod20Column.ColumnName)
            End Set
        End Property

        Public Property G22_VarDimVal20() As Long
            Get
                Return CType(MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal20Column), Me.dt750_358.G22_VarDimVal20Column.ColumnName, False), Long)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_358.G22_VarDimVal20Column), value, Me.dt750_358.G22_VarDimVal20Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G22_VarDimVal20(ByVal bolNegative As Boolean) As Long
            Get
                Return CType(MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal20Column), Me.dt750_358.G22_VarDimVal20Column.ColumnName, bolNegative), Long)
            End Get
        End Property

        Public Property G22_VarDimCod21() As String
            Get
                Return CType(MyBase.GetFieldString(MyBase.Item(Me.dt750_358.G22_VarDimCod21Column), Me.dt750_358.G22_VarDimCod21Column.ColumnName), String)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_358.G22_VarDimCod21Column), value, Me.dt750_358.G22_VarDimCod21Column.ColumnName)
            End Set
        End Property

        Public Property G22_VarDimVal21() As Long
            Get
                Return CType(MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal21Column), Me.dt750_358.G22_VarDimVal21Column.ColumnName, False), Long)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_358.G22_VarDimVal21Column), value, Me.dt750_358.G22_VarDimVal21Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G22_VarDimVal21(ByVal bolNegative As Boolean) As Long
            Get
                Return CType(MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal21Column), Me.dt750_358.G22_VarDimVal21Column.ColumnName, bolNegative), Long)
            End Get
        End Property

        Public Property G22_VarDimCod22() As String
            Get
                Return CType(MyBase.GetFieldString(MyBase.Item(Me.dt750_358.G22_VarDimCod22Column), Me.dt750_358.G22_VarDimCod22Column.ColumnName), String)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_358.G22_VarDimCod22Column), value, Me.dt750_358.G22_VarDimCod22Column.ColumnName)
            End Set
        End Property

        Public Property G22_VarDimVal22() As Long
            Get
                Return CType(MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal22Column), Me.dt750_358.G22_VarDimVal22Column.ColumnName, False), Long)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_358.G22_VarDimVal22Column), value, Me.dt750_358.G22_VarDimVal22Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G22_VarDimVal22(ByVal bolNegative As Boolean) As Long
            Get
                Return CType(MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal22Column), Me.dt750_358.G22_VarDimVal22Column.ColumnName, bolNegative), Long)
            End Get
        End Property

        Public Property G22_VarDimCod23() As String
            Get
                Return CType(MyBase.GetFieldString(MyBase.Item(Me.dt750_358.G22_VarDimCod23Column), Me.dt750_358.G22_VarDimCod23Column.ColumnName), String)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_358.G22_VarDimCod23Column), value, Me.dt750_358.G22_VarDimCod23Column.ColumnName)
            End Set
        End Property

        Public Property G22_ImuDed() As Long
            Get
                Return CType(MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_ImuDedColumn), Me.dt750_358.G22_ImuDedColumn.ColumnName, False), Long)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_358.G22_ImuDedColumn), value, Me.dt750_358.G22_ImuDedColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G22_ImuDed(ByVal bolNegative As Boolean) As Long
            Get
                Return CType(MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_ImuDedColumn), Me.dt750_358.G22_ImuDedColumn.ColumnName, bolNegative), Long)
            End Get
        End Property

        Public Property G22_VarDimCod24() As String
            Get
                Return CType(MyBase.GetFieldString(MyBase.Item(Me.dt750_358.G22_VarDimCod24Column), Me.dt750_358.G22_VarDimCod24Column.ColumnName), String)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_358.G22_VarDimCod24Column), value, Me.dt750_358.G22_VarDimCod24Column.ColumnName)
            End Set
        End Property

        Public Property G22_VarDimVal24() As Long
            Get
                Return CType(MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal24Column), Me.dt750_358.G22_VarDimVal24Column.ColumnName, False), Long)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_358.G22_VarDimVal24Column), value, Me.dt750_358.G22_VarDimVal24Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G22_VarDimVal24(ByVal bolNegative As Boolean) As Long
            Get
                Return CType(MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal24Column), Me.dt750_358.G22_VarDimVal24Column.ColumnName, bolNegative), Long)
            End Get
        End Property

        Public Property G22_VarDimCod25() As String
            Get
                Return CType(MyBase.GetFieldString(MyBase.Item(Me.dt750_358.G22_VarDimCod25Column), Me.dt750_358.G22_VarDimCod25Column.ColumnName), String)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_358.G22_VarDimCod25Column), value, Me.dt750_358.G22_VarDimCod25Column.ColumnName)
            End Set
        End Property

        Public Property G22_DedRinno() As Long
            Get
                Return CType(MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_DedRinnoColumn), Me.dt750_358.G22_DedRinnoColumn.ColumnName, False), Long)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_358.G22_DedRinnoColumn), value, Me.dt750_358.G22_DedRinnoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G22_DedRinno(ByVal bolNegative As Boolean) As Long
            Get
                Return CType(MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_DedRinnoColumn), Me.dt750_358.G22_DedRinnoColumn.ColumnName, bolNegative), Long)
            End Get
        End Property

        Public Property G22_VarDimCod26() As String
            Get
                Return CType(MyBase.GetFieldString(MyBase.Item(Me.dt750_358.G22_VarDimCod26Column), Me.dt750_358.G22_VarDimCod26Column.ColumnName), String)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_358.G22_VarDimCod26Column), value, Me.dt750_358.G22_VarDimCod26Column.ColumnName)
            End Set
        End Property

        Public Property G22_VarDimVal26() As Long
            Get
                Return CType(MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal26Column), Me.dt750_358.G22_VarDimVal26Column.ColumnName, False), Long)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_358.G22_VarDimVal26Column), value, Me.dt750_358.G22_VarDimVal26Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G22_VarDimVal26(ByVal bolNegative As Boolean) As Long
            Get
                Return CType(MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal26Column), Me.dt750_358.G22_VarDimVal26Column.ColumnName, bolNegative), Long)
            End Get
        End Property

        Public Property G22_VarDimCod27() As String
            Get
                Return CType(MyBase.GetFieldString(MyBase.Item(Me.dt750_358.G22_VarDimCod27Column), Me.dt750_358.G22_VarDimCod27Column.ColumnName), String)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_358.G22_VarDimCod27Column), value, Me.dt750_358.G22_VarDimCod27Column.ColumnName)
            End Set
        End Property

        Public Property G22_VarDimVal27() As Long
            Get
                Return CType(MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal27Column), Me.dt750_358.G22_VarDimVal27Column.ColumnName, False), Long)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_358.G22_VarDimVal27Column), value, Me.dt750_358.G22_VarDimVal27Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G22_VarDimVal27(ByVal bolNegative As Boolean) As Long
            Get
                Return CType(MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal27Column), Me.dt750_358.G22_VarDimVal27Column.ColumnName, bolNegative), Long)
            End Get
        End Property

        Public Property G22_VarDimCod28() As String
            Get
                Return CType(MyBase.GetFieldString(MyBase.Item(Me.dt750_358.G22_VarDimCod28Column), Me.dt750_358.G22_VarDimCod28Column.ColumnName), String)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_358.G22_VarDimCod28Column), value, Me.dt750_358.G22_VarDimCod28Column.ColumnName)
            End Set
        End Property

        Public Property G22_VarDimVal28() As Long
            Get
                Return CType(MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal28Column), Me.dt750_358.G22_VarDimVal28Column.ColumnName, False), Long)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_358.G22_VarDimVal28Column), value, Me.dt750_358.G22_VarDimVal28Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G22_VarDimVal28(ByVal bolNegative As Boolean) As Long
            Get
                Return CType(MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal28Column), Me.dt750_358.G22_VarDimVal28Column.ColumnName, bolNegative), Long)
            End Get
        End Property

        Public Property G22_VarDimCod29() As String
            Get
                Return CType(MyBase.GetFieldString(MyBase.Item(Me.dt750_358.G22_VarDimCod29Column), Me.dt750_358.G22_VarDimCod29Column.ColumnName), String)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_358.G22_VarDimCod29Column), value, Me.dt750_358.G22_VarDimCod29Column.ColumnName)
            End Set
        End Property

        Public Property G22_VarDimVal29() As Long
            Get
                Return CType(MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal29Column), Me.dt750_358.G22_VarDimVal29Column.ColumnName, False), Long)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_358.G22_VarDimVal29Column), value, Me.dt750_358.G22_VarDimVal29Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G22_VarDimVal29(ByVal bolNegative As Boolean) As Long
            Get
                Return CType(MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal29Column), Me.dt750_358.G22_VarDimVal29Column.ColumnName, bolNegative), Long)
            End Get
        End Property

        Public Property G22_VarDimCod34() As String
            Get
                Return CType(MyBase.GetFieldString(MyBase.Item(Me.dt750_358.G22_VarDimCod34Column), Me.dt750_358.G22_VarDimCod34Column.ColumnName), String)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_358.G22_VarDimCod34Column), value, Me.dt750_358.G22_VarDimCod34Column.ColumnName)
            End Set
        End Property

        Public Property G22_VarDimVal34() As Long
            Get
                Return CType(MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal34Column), Me.dt750_358.G22_VarDimVal34Column.ColumnName, False), Long)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_358.G22_VarDimVal34Column), value, Me.dt750_358.G22_VarDimVal34Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G22_VarDimVal34(ByVal bolNegative As Boolean) As Long
            Get
                Return CType(MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal34Column), Me.dt750_358.G22_VarDimVal34Column.ColumnName, bolNegative), Long)
            End Get
        End Property

        Public Property G22_VarDimCod35() As String
            Get
                Return CType(MyBase.GetFieldString(MyBase.Item(Me.dt750_358.G22_VarDimCod35Column), Me.dt750_358.G22_VarDimCod35Column.ColumnName), String)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_358.G22_VarDimCod35Column), value, Me.dt750_358.G22_VarDimCod35Column.ColumnName)
            End Set
        End Property

    End Class

End Class
