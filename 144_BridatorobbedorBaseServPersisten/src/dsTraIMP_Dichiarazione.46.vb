Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraIMP_Dichiarazione
    Inherits DataSetBase

    Partial Public Class _IMP_072Row
        Inherits DataRowBase

        ''' <summary>
        ''' Each amount comes as a pair. This read/write property reads with the negative flag fixed
        ''' to False. The read-only overload of the same name lets the caller choose the flag. A new
        ''' column needs both members, and both must point at the same column.
        ''' </summary>
        Public Property F102() As Long
            Get
                ' Me.Item is indexed by the DataColumn object, not by name. A column taken from
                ' another table makes DataRow.Item throw rather than read the wrong field.
                Return GetFieldlong(Me.Item(Me.dtIMP_072.F102Column), Me.dtIMP_072.F102Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                ' The name passed is taken from the same column object that is indexed. If the two
                ' came from different columns, the helper would receive a name that does not match
                ' the cell it writes.
                SetField(Me.Item(Me.dtIMP_072.F102Column), Value, Me.dtIMP_072.F102Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The parameterless getter passes False, so F102 and F102(False) always return the same
        ''' value. Only a call with True changes how a negative amount comes back. There is no
        ''' setter here, so writes go through the parameterless form.
        ''' </summary>
        Public ReadOnly Property F102(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dtIMP_072.F102Column), Me.dtIMP_072.F102Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Codes are text and are read through GetFieldString. They have no negative-flag overload,
        ''' unlike the amounts.
        ''' </summary>
        Public Property F103CodA() As String
            Get
                ' The read goes through the shared helper rather than a direct cast of Me.Item.
                ' This keeps the handling of an empty cell the same as for every other field.
                Return GetFieldString(Me.Item(Me.dtIMP_072.F103CodAColumn), Me.dtIMP_072.F103CodAColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' Writes of codes and amounts both go through SetField with the column name. Any
                ' behaviour the helper attaches to a write therefore applies alike to both kinds
                ' of field.
                SetField(Me.Item(Me.dtIMP_072.F103CodAColumn), Value, Me.dtIMP_072.F103CodAColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The lettered fields F103CodA to F103CodD and F103ImpA to F103ImpD come in code/amount
        ''' pairs by suffix letter. When adding a letter, keep the same order of code, amount, then
        ''' flagged amount.
        ''' </summary>
        Public Property F103ImpA() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dtIMP_072.F103ImpAColumn), Me.dtIMP_072.F103ImpAColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(Me.dtIMP_072.F103ImpAColumn), Value, Me.dtIMP_072.F103ImpAColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The flag is passed straight through to GetFieldlong. This overload performs no sign
        ''' handling of bridator own.
        ''' </summary>
        Public ReadOnly Property F103ImpA(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dtIMP_072.F103ImpAColumn), Me.dtIMP_072.F103ImpAColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property F103CodB() As String
            Get
                Return GetFieldString(Me.Item(Me.dtIMP_072.F103CodBColumn), Me.dtIMP_072.F103CodBColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me.Item(Me.dtIMP_072.F103CodBColumn), Value, Me.dtIMP_072.F103CodBColumn.ColumnName)
            End Set
        End Property
        Public Property F103ImpB() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dtIMP_072.F103ImpBColumn), Me.dtIMP_072.F103ImpBColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(Me.dtIMP_072.F103ImpBColumn), Value, Me.dtIMP_072.F103ImpBColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F103ImpB(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dtIMP_072.F103ImpBColumn), Me.dtIMP_072.F103ImpBColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property F103CodC() As String
            Get
                Return GetFieldString(Me.Item(Me.dtIMP_072.F103CodCColumn), Me.dtIMP_072.F103CodCColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me.Item(Me.dtIMP_072.F103CodCColumn), Value, Me.dtIMP_072.F103CodCColumn.ColumnName)
            End Set
        End Property
        Public Property F103ImpC() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dtIMP_072.F103ImpCColumn), Me.dtIMP_072.F103ImpCColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(Me.dtIMP_072.F103ImpCColumn), Value, Me.dtIMP_072.F103ImpCColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F103ImpC(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dtIMP_072.F103ImpCColumn), Me.dtIMP_072.F103ImpCColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property F103CodD() As String
            Get
                Return GetFieldString(Me.Item(Me.dtIMP_072.F103CodDColumn), Me.dtIMP_072.F103CodDColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me.Item(Me.dtIMP_072.F103CodDColumn), Value, Me.dtIMP_072.F103CodDColumn.ColumnName)
            End Set
        End Property
        Public Property F103ImpD() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dtIMP_072.F103ImpDColumn), Me.dtIMP_072.F103ImpDColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(Me.dtIMP_072.F103ImpDColumn), Value, Me.dtIMP_072.F103ImpDColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F103ImpD(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dtIMP_072.F103ImpDColumn), Me.dtIMP_072.F103ImpDColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' F103 has bridator own column and is read and written separately from the lettered amounts.
        ''' Nothing here derives it from them, so changing F103ImpA does not change F103.
        ''' </summary>
        Public Property F103() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dtIMP_072.F103Column), Me.dtIMP_072.F103Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(Me.dtIMP_072.F103Column), Value, Me.dtIMP_072.F103Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This overload follows the same rule as the other flagged getters: True is passed
        ''' through, and the parameterless form equals F103(False).
        ''' </summary>
        Public ReadOnly Property F103(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dtIMP_072.F103Column), Me.dtIMP_072.F103Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property F104() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dtIMP_072.F104Column), Me.dtIMP_072.F104Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(Me.dtIMP_072.F104Column), Value, Me.dtIMP_072.F104Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F104(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dtIMP_072.F104Column), Me.dtIMP_072.F104Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property F105() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dtIMP_072.F105Column), Me.dtIMP_072.F105Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(Me.dtIMP_072.F105Column), Value, Me.dtIMP_072.F105Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F105(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dtIMP_072.F105Column), Me.dtIMP_072.F105Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' The F118, F119 and F120 columns use the c1 to c7 suffixes as they stand. Each suffix
        ''' maps to exactly one column of the table, and the getter, setter and flagged getter must
        ''' all use that one column.
        ''' </summary>
        Public Property F118_c1_Tot() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dtIMP_072.F118_c1_TotColumn), Me.dtIMP_072.F118_c1_TotColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(Me.dtIMP_072.F118_c1_TotColumn), Value, Me.dtIMP_072.F118_c1_TotColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F118_c1_Tot(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dtIMP_072.F118_c1_TotColumn), Me.dtIMP_072.F118_c1_TotColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property F118_c2_Tot() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dtIMP_072.F118_c2_TotColumn), Me.dtIMP_072.F118_c2_TotColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(Me.dtIMP_072.F118_c2_TotColumn), Value, Me.dtIMP_072.F118_c2_TotColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F118_c2_Tot(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dtIMP_072.F118_c2_TotColumn), Me.dtIMP_072.F118_c2_TotColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Amounts are typed as Long, so values beyond the Int32 range fit in both the getter and
        ''' the setter. The declared type must stay Long in all three members of a pair.
        ''' </summary>
        Public Property F118_c3() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dtIMP_072.F118_c3Column), Me.dtIMP_072.F118_c3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(Me.dtIMP_072.F118_c3Column), Value, Me.dtIMP_072.F118_c3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F118_c3(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dtIMP_072.F118_c3Column), Me.dtIMP_072.F118_c3Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property F118_c4() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dtIMP_072.F118_c4Column), Me.dtIMP_072.F118_c4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(Me.dtIMP_072.F118_c4Column), Value, Me.dtIMP_072.F118_c4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F118_c4(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dtIMP_072.F118_c4Column), Me.dtIMP_072.F118_c4Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property F118_c5() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dtIMP_072.F118_c5Column), Me.dtIMP_072.F118_c5Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(Me.dtIMP_072.F118_c5Column), Value, Me.dtIMP_072.F118_c5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F118_c5(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dtIMP_072.F118_c5Column), Me.dtIMP_072.F118_c5Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property F118_c6() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dtIMP_072.F118_c6Column), Me.dtIMP_072.F118_c6Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(Me.dtIMP_072.F118_c6Column), Value, Me.dtIMP_072.F118_c6Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F118_c6(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dtIMP_072.F118_c6Column), Me.dtIMP_072.F118_c6Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' F119 starts at c5. The numbering here does not imply that lower-numbered F119 columns
        ''' exist on this table.
        ''' </summary>
        Public Property F119_c5() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dtIMP_072.F119_c5Column), Me.dtIMP_072.F119_c5Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(Me.dtIMP_072.F119_c5Column), Value, Me.dtIMP_072.F119_c5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F119_c5(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dtIMP_072.F119_c5Column), Me.dtIMP_072.F119_c5Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property F119_c6() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dtIMP_072.F119_c6Column), Me.dtIMP_072.F119_c6Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(Me.dtIMP_072.F119_c6Column), Value, Me.dtIMP_072.F119_c6Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F119_c6(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dtIMP_072.F119_c6Column), Me.dtIMP_072.F119_c6Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property F119_c7() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dtIMP_072.F119_c7Column), Me.dtIMP_072.F119_c7Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(Me.dtIMP_072.F119_c7Column), Value, Me.dtIMP_072.F119_c7Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F119_c7(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dtIMP_072.F119_c7Column), Me.dtIMP_072.F119_c7Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' F120 uses c1 to c3 only. Adding c4 means adding the column to the table as well, since
        ''' the accessor reads a column member of dtIMP_072.
        ''' </summary>
        Public Property F120_c1() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dtIMP_072.F120_c1Column), Me.dtIMP_072.F120_c1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(Me.dtIMP_072.F120_c1Column), Value, Me.dtIMP_072.F120_c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F120_c1(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dtIMP_072.F120_c1Column), Me.dtIMP_072.F120_c1Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property F120_c2() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dtIMP_072.F120_c2Column), Me.dtIMP_072.F120_c2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(Me.dtIMP_072.F120_c2Column), Value, Me.dtIMP_072.F120_c2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F120_c2(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dtIMP_072.F120_c2Column), Me.dtIMP_072.F120_c2Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property F120_c3() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dtIMP_072.F120_c3Column), Me.dtIMP_072.F120_c3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(Me.dtIMP_072.F120_c3Column), Value, Me.dtIMP_072.F120_c3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F120_c3(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dtIMP_072.F120_c3Column), Me.dtIMP_072.F120_c3Column.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class
