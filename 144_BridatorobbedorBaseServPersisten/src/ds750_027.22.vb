Partial Public Class ds750_027
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Partial Class _750_027Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Held as Short, so the setter only takes counts from -32768 to 32767.
        ''' </summary>
        Public Property NumRighiS45c15() As Short
            Get
                Return Me.GetFieldShort(Me.Item(dt750_027.NumRighiS45c15Column), dt750_027.NumRighiS45c15Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me.Item(dt750_027.NumRighiS45c15Column), value, dt750_027.NumRighiS45c15Column.ColumnName)
            End Set
        End Property
        Public Property S45RecACEInn_Tot() As Long
            Get
                ' Passing False here makes this getter return the same value as
                ' S45RecACEInn_Tot(False). The same pattern holds for the other Long amounts.
                Return Me.GetFieldlong(Me.Item(dt750_027.S45RecACEInn_TotColumn), dt750_027.S45RecACEInn_TotColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_027.S45RecACEInn_TotColumn), value, dt750_027.S45RecACEInn_TotColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This overload only reads. It reads the same column as the property above, and only the
        ''' flag passed on differs. Writes always go through the setter without a flag.
        ''' </summary>
        Public ReadOnly Property S45RecACEInn_Tot(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_027.S45RecACEInn_TotColumn), dt750_027.S45RecACEInn_TotColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N26DiCui30Tra() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_027.N26DiCui30TraColumn), dt750_027.N26DiCui30TraColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_027.N26DiCui30TraColumn), value, dt750_027.N26DiCui30TraColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Like the other flagged overloads, this reads the same column as the property above it.
        ''' </summary>
        Public ReadOnly Property N26DiCui30Tra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_027.N26DiCui30TraColumn), dt750_027.N26DiCui30TraColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N26DiCui60Tra() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_027.N26DiCui60TraColumn), dt750_027.N26DiCui60TraColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_027.N26DiCui60TraColumn), value, dt750_027.N26DiCui60TraColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N26DiCui60Tra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_027.N26DiCui60TraColumn), dt750_027.N26DiCui60TraColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ReddImmEsSeq() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_027.ReddImmEsSeqColumn), dt750_027.ReddImmEsSeqColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_027.ReddImmEsSeqColumn), value, dt750_027.ReddImmEsSeqColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ReddImmEsSeq(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_027.ReddImmEsSeqColumn), dt750_027.ReddImmEsSeqColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Sys_NumArc() As String
            Get
                Return Me.GetFieldString(Me.Item(dt750_027.Sys_NumArcColumn), dt750_027.Sys_NumArcColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(dt750_027.Sys_NumArcColumn), value, dt750_027.Sys_NumArcColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Read and written as Integer, unlike the Long amounts, so values must fit in 32 bits.
        ''' </summary>
        Public Property Sys_Identity() As Integer
            Get
                Return Me.GetFieldInt(Me.Item(dt750_027.Sys_IdentityColumn), dt750_027.Sys_IdentityColumn.ColumnName)
            End Get
            Set(ByVal value As Integer)
                Me.SetField(Me.Item(dt750_027.Sys_IdentityColumn), value, dt750_027.Sys_IdentityColumn.ColumnName)
            End Set
        End Property
        Public Property Sys_NumDic() As Integer
            Get
                Return Me.GetFieldInt(Me.Item(dt750_027.Sys_NumDicColumn), dt750_027.Sys_NumDicColumn.ColumnName)
            End Get
            Set(ByVal value As Integer)
                Me.SetField(Me.Item(dt750_027.Sys_NumDicColumn), value, dt750_027.Sys_NumDicColumn.ColumnName)
            End Set
        End Property
    End Class

End Class
