Partial Public Class ds750_027
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_027Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' This field has only the flagged read, with no setter and no unflagged getter. It cannot
        ''' be written through this row class, and every caller must state the sign choice.
        ''' </summary>
        Public ReadOnly Property N19c4(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N19c4Column), Me.dt750_027.N19c4Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Text fields go through GetFieldString and have no sign overload. The column name is
        ''' taken from the column object on each call, so renaming a column in the table keeps these
        ''' accessors in step.
        ''' </summary>
        Public Property N19c5() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_027.N19c5Column), Me.dt750_027.N19c5Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me.Item(Me.dt750_027.N19c5Column), Value, Me.dt750_027.N19c5Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The unflagged getter always passes False. A caller that needs the other sign treatment
        ''' must use the overload below, which reads the same column.
        ''' </summary>
        Public Property N19c6() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N19c6Column), Me.dt750_027.N19c6Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(Me.dt750_027.N19c6Column), Value, Me.dt750_027.N19c6Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This reads the same column as the read-write N19c6 above. VB picks this overload only
        ''' when an argument is supplied. The setter passes no flag, so bolNegative only affects how
        ''' the stored value is read back, never how it is written.
        ''' </summary>
        Public ReadOnly Property N19c6(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N19c6Column), Me.dt750_027.N19c6Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' In the N19 and N20 groups, the fields ending in c1, c3 and c5 are text, and those ending
        ''' in c2, c4 and c6 are Long with a sign overload. Changing a column's type means changing
        ''' every accessor that reads or writes it.
        ''' </summary>
        Public Property N20c1() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_027.N20c1Column), Me.dt750_027.N20c1Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me.Item(Me.dt750_027.N20c1Column), Value, Me.dt750_027.N20c1Column.ColumnName)
            End Set
        End Property
        Public Property N20c2() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N20c2Column), Me.dt750_027.N20c2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(Me.dt750_027.N20c2Column), Value, Me.dt750_027.N20c2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N20c2(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N20c2Column), Me.dt750_027.N20c2Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N20c3() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_027.N20c3Column), Me.dt750_027.N20c3Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me.Item(Me.dt750_027.N20c3Column), Value, Me.dt750_027.N20c3Column.ColumnName)
            End Set
        End Property
        Public Property N20c4() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N20c4Column), Me.dt750_027.N20c4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(Me.dt750_027.N20c4Column), Value, Me.dt750_027.N20c4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N20c4(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N20c4Column), Me.dt750_027.N20c4Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N20c5() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_027.N20c5Column), Me.dt750_027.N20c5Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me.Item(Me.dt750_027.N20c5Column), Value, Me.dt750_027.N20c5Column.ColumnName)
            End Set
        End Property
        Public Property N20c6() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N20c6Column), Me.dt750_027.N20c6Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(Me.dt750_027.N20c6Column), Value, Me.dt750_027.N20c6Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N20c6(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N20c6Column), Me.dt750_027.N20c6Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N21() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N21Column), Me.dt750_027.N21Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(Me.dt750_027.N21Column), Value, Me.dt750_027.N21Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N21(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N21Column), Me.dt750_027.N21Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N21c2() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N21c2Column), Me.dt750_027.N21c2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(Me.dt750_027.N21c2Column), Value, Me.dt750_027.N21c2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N21c2(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N21c2Column), Me.dt750_027.N21c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N23() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N23Column), Me.dt750_027.N23Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(Me.dt750_027.N23Column), Value, Me.dt750_027.N23Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N23(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N23Column), Me.dt750_027.N23Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N24() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N24Column), Me.dt750_027.N24Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(Me.dt750_027.N24Column), Value, Me.dt750_027.N24Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N24(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N24Column), Me.dt750_027.N24Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N25() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N25Column), Me.dt750_027.N25Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(Me.dt750_027.N25Column), Value, Me.dt750_027.N25Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N25(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N25Column), Me.dt750_027.N25Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N26c1() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N26c1Column), Me.dt750_027.N26c1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(Me.dt750_027.N26c1Column), Value, Me.dt750_027.N26c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N26c1(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N26c1Column), Me.dt750_027.N26c1Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N26c2() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N26c2Column), Me.dt750_027.N26c2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(Me.dt750_027.N26c2Column), Value, Me.dt750_027.N26c2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N26c2(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N26c2Column), Me.dt750_027.N26c2Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N26c3() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N26c3Column), Me.dt750_027.N26c3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(Me.dt750_027.N26c3Column), Value, Me.dt750_027.N26c3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N26c3(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N26c3Column), Me.dt750_027.N26c3Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' N26c4_DaSP and N26c4_Altri are stored in separate columns. Nothing here adds them into
        ''' N26c4, so updating either one leaves N26c4 unchanged until a caller sets it.
        ''' </summary>
        Public Property N26c4_DaSP() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N26c4_DaSPColumn), Me.dt750_027.N26c4_DaSPColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(Me.dt750_027.N26c4_DaSPColumn), Value, Me.dt750_027.N26c4_DaSPColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N26c4_DaSP(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N26c4_DaSPColumn), Me.dt750_027.N26c4_DaSPColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N26c4_Altri() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N26c4_AltriColumn), Me.dt750_027.N26c4_AltriColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(Me.dt750_027.N26c4_AltriColumn), Value, Me.dt750_027.N26c4_AltriColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N26c4_Altri(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N26c4_AltriColumn), Me.dt750_027.N26c4_AltriColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' N26c4 has bridator own column and is not computed from N26c4_DaSP or N26c4_Altri. Bridator setter
        ''' overwrites the stored value even if it disagrees with those two fields.
        ''' </summary>
        Public Property N26c4() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N26c4Column), Me.dt750_027.N26c4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(Me.dt750_027.N26c4Column), Value, Me.dt750_027.N26c4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N26c4(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N26c4Column), Me.dt750_027.N26c4Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N26c5() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N26c5Column), Me.dt750_027.N26c5Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(Me.dt750_027.N26c5Column), Value, Me.dt750_027.N26c5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N26c5(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N26c5Column), Me.dt750_027.N26c5Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' N26DiCui60 and N26DiCui30 are also separate stored columns. This class does not tie them
        ''' to N26c5 or to any other field.
        ''' </summary>
        Public Property N26DiCui60() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N26DiCui60Column), Me.dt750_027.N26DiCui60Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(Me.dt750_027.N26DiCui60Column), Value, Me.dt750_027.N26DiCui60Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N26DiCui60(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N26DiCui60Column), Me.dt750_027.N26DiCui60Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N26DiCui30() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N26DiCui30Column), Me.dt750_027.N26DiCui30Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(Me.dt750_027.N26DiCui30Column), Value, Me.dt750_027.N26DiCui30Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N26DiCui30(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N26DiCui30Column), Me.dt750_027.N26DiCui30Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N26c6() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N26c6Column), Me.dt750_027.N26c6Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(Me.dt750_027.N26c6Column), Value, Me.dt750_027.N26c6Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N26c6(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N26c6Column), Me.dt750_027.N26c6Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N26c7() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N26c7Column), Me.dt750_027.N26c7Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(Me.dt750_027.N26c7Column), Value, Me.dt750_027.N26c7Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N26c7(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_027.N26c7Column), Me.dt750_027.N26c7Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' This is the only Short field and the only numeric field without a sign overload. Any
        ''' conversion to Short happens at the caller, before SetField sees the value.
        ''' </summary>
        Public Property NumRighiS41() As Short
            Get
                Return GetFieldShort(Me.Item(Me.dt750_027.NumRighiS41Column), Me.dt750_027.NumRighiS41Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me.Item(Me.dt750_027.NumRighiS41Column), Value, Me.dt750_027.NumRighiS41Column.ColumnName)
            End Set
        End Property

    End Class

End Class
