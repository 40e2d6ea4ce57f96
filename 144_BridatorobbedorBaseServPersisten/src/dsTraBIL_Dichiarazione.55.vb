Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase
    Partial Public Class _BIL_006Row
        Inherits DataRowBase

        ''' <summary>
        ''' Each amount column gets two members with the same name: this read-write property and a
        ''' read-only overload that takes bolNegative. VB tells them apart by the argument list, so
        ''' AIII reads with the flag False and AIII(True) reads with it set. Only the parameterless
        ''' form can be assigned.
        ''' </summary>
        Public Property AIII As Long
            Get
                ' The cell value and the column name go to GetFieldlong as separate arguments.
                ' Both must come from the same column object, or one column's value would be
                ' handled under another column's name. Keep the two in step when copying this
                ' pattern to a new column.
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AIIIColumn), dtBIL_006.AIIIColumn.ColumnName, False)
            End Get
            Set(value As Long)
                ' Writes carry no flag, so whatever bolNegative does is applied only when reading
                ' through GetFieldlong. The value is stored through SetField(Of Long), so only
                ' whole amounts within the Long range can be set here.
                MyBase.SetField(Of Long)(MyBase.Item(dtBIL_006.AIIIColumn), value, dtBIL_006.AIIIColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Reads the same cell as AIII above, but the caller chooses the flag. AIII(False) returns
        ''' exactly what AIII returns.
        ''' </summary>
        Public ReadOnly Property AIII(bolNegative As Boolean) As Long
            Get
                ' bolNegative is passed through unchanged. This row does no sign handling of bridator
                ' own.
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AIIIColumn), dtBIL_006.AIIIColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Q_AIII is a column of bridator own with bridator own pair of members. It shares nothing with AIII
        ''' beyond the naming, and writing one leaves the other as it was.
        ''' </summary>
        Public Property Q_AIII As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.Q_AIIIColumn), dtBIL_006.Q_AIIIColumn.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(dtBIL_006.Q_AIIIColumn), value, dtBIL_006.Q_AIIIColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q_AIII(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.Q_AIIIColumn), dtBIL_006.Q_AIIIColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Every column from here on repeats the AIII shape: a read-write property that passes
        ''' False, then a read-only overload that passes the caller's flag.
        ''' </summary>
        Public Property AIIIAttr As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AIIIAttrColumn), dtBIL_006.AIIIAttrColumn.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(dtBIL_006.AIIIAttrColumn), value, dtBIL_006.AIIIAttrColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AIIIAttr(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AIIIAttrColumn), dtBIL_006.AIIIAttrColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property AIIIAltreDest As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AIIIAltreDestColumn), dtBIL_006.AIIIAltreDestColumn.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(dtBIL_006.AIIIAltreDestColumn), value, dtBIL_006.AIIIAltreDestColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AIIIAltreDest(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AIIIAltreDestColumn), dtBIL_006.AIIIAltreDestColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property AIIIIncre As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AIIIIncreColumn), dtBIL_006.AIIIIncreColumn.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(dtBIL_006.AIIIIncreColumn), value, dtBIL_006.AIIIIncreColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AIIIIncre(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AIIIIncreColumn), dtBIL_006.AIIIIncreColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property AIIIDecre As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AIIIDecreColumn), dtBIL_006.AIIIDecreColumn.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(dtBIL_006.AIIIDecreColumn), value, dtBIL_006.AIIIDecreColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AIIIDecre(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AIIIDecreColumn), dtBIL_006.AIIIDecreColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property AIIIRicla As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AIIIRiclaColumn), dtBIL_006.AIIIRiclaColumn.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(dtBIL_006.AIIIRiclaColumn), value, dtBIL_006.AIIIRiclaColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AIIIRicla(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AIIIRiclaColumn), dtBIL_006.AIIIRiclaColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' The AIV group has the same seven columns and the same two-member shape as the AIII group
        ''' above: the base amount, then Q_, Attr, AltreDest, Incre, Decre and Ricla.
        ''' </summary>
        Public Property AIV As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AIVColumn), dtBIL_006.AIVColumn.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(dtBIL_006.AIVColumn), value, dtBIL_006.AIVColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AIV(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AIVColumn), dtBIL_006.AIVColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Q_AIV As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.Q_AIVColumn), dtBIL_006.Q_AIVColumn.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(dtBIL_006.Q_AIVColumn), value, dtBIL_006.Q_AIVColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q_AIV(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.Q_AIVColumn), dtBIL_006.Q_AIVColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property AIVAttr As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AIVAttrColumn), dtBIL_006.AIVAttrColumn.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(dtBIL_006.AIVAttrColumn), value, dtBIL_006.AIVAttrColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AIVAttr(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AIVAttrColumn), dtBIL_006.AIVAttrColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property AIVAltreDest As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AIVAltreDestColumn), dtBIL_006.AIVAltreDestColumn.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(dtBIL_006.AIVAltreDestColumn), value, dtBIL_006.AIVAltreDestColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AIVAltreDest(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AIVAltreDestColumn), dtBIL_006.AIVAltreDestColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property AIVIncre As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AIVIncreColumn), dtBIL_006.AIVIncreColumn.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(dtBIL_006.AIVIncreColumn), value, dtBIL_006.AIVIncreColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AIVIncre(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AIVIncreColumn), dtBIL_006.AIVIncreColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property AIVDecre As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AIVDecreColumn), dtBIL_006.AIVDecreColumn.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(dtBIL_006.AIVDecreColumn), value, dtBIL_006.AIVDecreColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AIVDecre(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AIVDecreColumn), dtBIL_006.AIVDecreColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property AIVRicla As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AIVRiclaColumn), dtBIL_006.AIVRiclaColumn.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(dtBIL_006.AIVRiclaColumn), value, dtBIL_006.AIVRiclaColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AIVRicla(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AIVRiclaColumn), dtBIL_006.AIVRiclaColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' The AV group is laid out like AIII and AIV, in the same column order.
        ''' </summary>
        Public Property AV As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AVColumn), dtBIL_006.AVColumn.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(dtBIL_006.AVColumn), value, dtBIL_006.AVColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AV(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AVColumn), dtBIL_006.AVColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Q_AV As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.Q_AVColumn), dtBIL_006.Q_AVColumn.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(dtBIL_006.Q_AVColumn), value, dtBIL_006.Q_AVColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q_AV(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.Q_AVColumn), dtBIL_006.Q_AVColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property AVAttr As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AVAttrColumn), dtBIL_006.AVAttrColumn.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(dtBIL_006.AVAttrColumn), value, dtBIL_006.AVAttrColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AVAttr(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AVAttrColumn), dtBIL_006.AVAttrColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property AVAltreDest As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AVAltreDestColumn), dtBIL_006.AVAltreDestColumn.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(dtBIL_006.AVAltreDestColumn), value, dtBIL_006.AVAltreDestColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AVAltreDest(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AVAltreDestColumn), dtBIL_006.AVAltreDestColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property AVIncre As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AVIncreColumn), dtBIL_006.AVIncreColumn.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(dtBIL_006.AVIncreColumn), value, dtBIL_006.AVIncreColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AVIncre(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AVIncreColumn), dtBIL_006.AVIncreColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property AVDecre As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AVDecreColumn), dtBIL_006.AVDecreColumn.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(dtBIL_006.AVDecreColumn), value, dtBIL_006.AVDecreColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AVDecre(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AVDecreColumn), dtBIL_006.AVDecreColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property AVRicla As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AVRiclaColumn), dtBIL_006.AVRiclaColumn.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(dtBIL_006.AVRiclaColumn), value, dtBIL_006.AVRiclaColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AVRicla(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AVRiclaColumn), dtBIL_006.AVRiclaColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' AVI1 follows the same two-member pattern. Bridator flag overload reads the same cell as AVI1.
        ''' </summary>
        Public Property AVI1 As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AVI1Column), dtBIL_006.AVI1Column.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(dtBIL_006.AVI1Column), value, dtBIL_006.AVI1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AVI1(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AVI1Column), dtBIL_006.AVI1Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Q_AVI1 has only the read-write form, so bridator reads always pass False to GetFieldlong. No
        ''' overload takes bolNegative for this column.
        ''' </summary>
        Public Property Q_AVI1 As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.Q_AVI1Column), dtBIL_006.Q_AVI1Column.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(dtBIL_006.Q_AVI1Column), value, dtBIL_006.Q_AVI1Column.ColumnName)
            End Set
        End Property
    End Class

End Class
