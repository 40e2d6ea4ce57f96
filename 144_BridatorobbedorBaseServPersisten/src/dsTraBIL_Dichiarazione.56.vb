Imports Bridator.Framework.Base.Serv_DefBase


Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase
    Partial Public Class _BIL_006Row
        Inherits DataRowBase

        ''' <summary>
        ''' Q_AVI1 has only this signed read declared. Q_AVI2 to Q_AVI4 each have a read/write form,
        ''' but this one does not, so pass False to get the stored value.
        ''' </summary>
        Public ReadOnly Property Q_AVI1(ByVal bolNegative As Boolean) As Long
            Get
                ' The cell and the column name passed to GetFieldlong both come from the same
                ' column object. When copying this block for another column, change every
                ' reference together so the reported name always matches the value read.
                Return Me.GetFieldlong(Me(dtBIL_006.Q_AVI1Column), dtBIL_006.Q_AVI1Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The parameterless getter hard-codes False, so AVI1Attr and AVI1Attr(False) always return
        ''' the same value. The two forms stay interchangeable only while that literal stays False.
        ''' </summary>
        Public Property AVI1Attr() As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.AVI1AttrColumn), dtBIL_006.AVI1AttrColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                ' The setter takes no sign flag and stores Value as passed. Write back the form
                ' the parameterless getter returns, never a value read with bolNegative set to
                ' True, or the stored sign flips. The column name is passed next to the cell, as
                ' in the getter, and must name the same column.
                SetField(Me(dtBIL_006.AVI1AttrColumn), Value, dtBIL_006.AVI1AttrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AVI1Attr(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.AVI1AttrColumn), dtBIL_006.AVI1AttrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AVI1AltreDest() As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.AVI1AltreDestColumn), dtBIL_006.AVI1AltreDestColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dtBIL_006.AVI1AltreDestColumn), Value, dtBIL_006.AVI1AltreDestColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AVI1AltreDest(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.AVI1AltreDestColumn), dtBIL_006.AVI1AltreDestColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AVI1Incre() As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.AVI1IncreColumn), dtBIL_006.AVI1IncreColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dtBIL_006.AVI1IncreColumn), Value, dtBIL_006.AVI1IncreColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AVI1Incre(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.AVI1IncreColumn), dtBIL_006.AVI1IncreColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AVI1Decre() As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.AVI1DecreColumn), dtBIL_006.AVI1DecreColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dtBIL_006.AVI1DecreColumn), Value, dtBIL_006.AVI1DecreColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AVI1Decre(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.AVI1DecreColumn), dtBIL_006.AVI1DecreColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AVI1Ricla() As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.AVI1RiclaColumn), dtBIL_006.AVI1RiclaColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dtBIL_006.AVI1RiclaColumn), Value, dtBIL_006.AVI1RiclaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AVI1Ricla(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.AVI1RiclaColumn), dtBIL_006.AVI1RiclaColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' From here each group runs in the same order: amount, Q_ quota, then Attr, AltreDest,
        ''' Incre, Decre and Ricla. AVI2 and AVI3 have the full set. AVI4 stops after Attr.
        ''' </summary>
        Public Property AVI2() As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.AVI2Column), dtBIL_006.AVI2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dtBIL_006.AVI2Column), Value, dtBIL_006.AVI2Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' VB picks the overload by argument count. AVI2 with no argument resolves to the
        ''' read/write property, and AVI2(x) resolves to this read-only one. An assignment to
        ''' AVI2(True) therefore does not compile.
        ''' </summary>
        Public ReadOnly Property AVI2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.AVI2Column), dtBIL_006.AVI2Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The quota field goes through the same Long reader as the amounts. Quota and amount
        ''' therefore share one type, and the bolNegative overload applies to both in the same way.
        ''' </summary>
        Public Property Q_AVI2() As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.Q_AVI2Column), dtBIL_006.Q_AVI2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dtBIL_006.Q_AVI2Column), Value, dtBIL_006.Q_AVI2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q_AVI2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.Q_AVI2Column), dtBIL_006.Q_AVI2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AVI2Attr() As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.AVI2AttrColumn), dtBIL_006.AVI2AttrColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dtBIL_006.AVI2AttrColumn), Value, dtBIL_006.AVI2AttrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AVI2Attr(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.AVI2AttrColumn), dtBIL_006.AVI2AttrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AVI2AltreDest() As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.AVI2AltreDestColumn), dtBIL_006.AVI2AltreDestColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dtBIL_006.AVI2AltreDestColumn), Value, dtBIL_006.AVI2AltreDestColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AVI2AltreDest(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.AVI2AltreDestColumn), dtBIL_006.AVI2AltreDestColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AVI2Incre() As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.AVI2IncreColumn), dtBIL_006.AVI2IncreColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dtBIL_006.AVI2IncreColumn), Value, dtBIL_006.AVI2IncreColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AVI2Incre(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.AVI2IncreColumn), dtBIL_006.AVI2IncreColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AVI2Decre() As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.AVI2DecreColumn), dtBIL_006.AVI2DecreColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dtBIL_006.AVI2DecreColumn), Value, dtBIL_006.AVI2DecreColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AVI2Decre(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.AVI2DecreColumn), dtBIL_006.AVI2DecreColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AVI2Ricla() As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.AVI2RiclaColumn), dtBIL_006.AVI2RiclaColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dtBIL_006.AVI2RiclaColumn), Value, dtBIL_006.AVI2RiclaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AVI2Ricla(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.AVI2RiclaColumn), dtBIL_006.AVI2RiclaColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AVI3() As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.AVI3Column), dtBIL_006.AVI3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dtBIL_006.AVI3Column), Value, dtBIL_006.AVI3Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' As with AVI2, the signed form exists only for reading. Any value computed from
        ''' AVI3(True) has to be turned back to the stored sign before it is assigned to AVI3.
        ''' </summary>
        Public ReadOnly Property AVI3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.AVI3Column), dtBIL_006.AVI3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q_AVI3() As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.Q_AVI3Column), dtBIL_006.Q_AVI3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dtBIL_006.Q_AVI3Column), Value, dtBIL_006.Q_AVI3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q_AVI3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.Q_AVI3Column), dtBIL_006.Q_AVI3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AVI3Attr() As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.AVI3AttrColumn), dtBIL_006.AVI3AttrColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dtBIL_006.AVI3AttrColumn), Value, dtBIL_006.AVI3AttrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AVI3Attr(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.AVI3AttrColumn), dtBIL_006.AVI3AttrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AVI3AltreDest() As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.AVI3AltreDestColumn), dtBIL_006.AVI3AltreDestColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dtBIL_006.AVI3AltreDestColumn), Value, dtBIL_006.AVI3AltreDestColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AVI3AltreDest(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.AVI3AltreDestColumn), dtBIL_006.AVI3AltreDestColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AVI3Incre() As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.AVI3IncreColumn), dtBIL_006.AVI3IncreColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dtBIL_006.AVI3IncreColumn), Value, dtBIL_006.AVI3IncreColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AVI3Incre(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.AVI3IncreColumn), dtBIL_006.AVI3IncreColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AVI3Decre() As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.AVI3DecreColumn), dtBIL_006.AVI3DecreColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dtBIL_006.AVI3DecreColumn), Value, dtBIL_006.AVI3DecreColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AVI3Decre(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.AVI3DecreColumn), dtBIL_006.AVI3DecreColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AVI3Ricla() As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.AVI3RiclaColumn), dtBIL_006.AVI3RiclaColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dtBIL_006.AVI3RiclaColumn), Value, dtBIL_006.AVI3RiclaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AVI3Ricla(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.AVI3RiclaColumn), dtBIL_006.AVI3RiclaColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AVI4() As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.AVI4Column), dtBIL_006.AVI4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dtBIL_006.AVI4Column), Value, dtBIL_006.AVI4Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AVI4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.AVI4Column), dtBIL_006.AVI4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q_AVI4() As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.Q_AVI4Column), dtBIL_006.Q_AVI4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dtBIL_006.Q_AVI4Column), Value, dtBIL_006.Q_AVI4Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q_AVI4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.Q_AVI4Column), dtBIL_006.Q_AVI4Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' AVI4Attr has only the read/write form. No bolNegative overload is declared for it, so a
        ''' sign-inverted read of this column is not available through this class.
        ''' </summary>
        Public Property AVI4Attr() As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_006.AVI4AttrColumn), dtBIL_006.AVI4AttrColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dtBIL_006.AVI4AttrColumn), Value, dtBIL_006.AVI4AttrColumn.ColumnName)
            End Set
        End Property

    End Class

End Class
