Option Strict Off
Option Explicit On


Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _BIL_006Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Public Property QuotaAIV() As Long
            Get
                ' Me(column) reads the stored cell through the DataRow indexer. On a deleted row
                ' that read throws before GetFieldlong is reached. The column name is passed along
                ' with the cell value.
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.QuotaAIVColumn), Me.dtBIL_006.QuotaAIVColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' The setter also reads the current cell through Me(column) before SetField runs,
                ' so it follows the same row-state rules as the getter. The setter takes no sign
                ' flag; the Long goes to SetField exactly as given.
                MyBase.SetField(Me(Me.dtBIL_006.QuotaAIVColumn), value, Me.dtBIL_006.QuotaAIVColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This read-only overload forwards the caller's flag to GetFieldlong. The parameterless
        ''' QuotaAIV always passes False, so QuotaAIV(False) returns the same value as QuotaAIV. The
        ''' overload has no setter, so writes go only through the parameterless property.
        ''' </summary>
        Public ReadOnly Property QuotaAIV(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.QuotaAIVColumn), Me.dtBIL_006.QuotaAIVColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Every amount from here on repeats the QuotaAIV pattern. There is a read/write property
        ''' that passes False and a read-only overload that takes the flag. A new amount column
        ''' needs both, and both must refer to the same column object.
        ''' </summary>
        Public Property RiepCopPerdAIV() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdAIVColumn), Me.dtBIL_006.RiepCopPerdAIVColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtBIL_006.RiepCopPerdAIVColumn), value, Me.dtBIL_006.RiepCopPerdAIVColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Same forwarding rule as QuotaAIV(bolNegative): passing False here gives the same result
        ''' as the parameterless RiepCopPerdAIV.
        ''' </summary>
        Public ReadOnly Property RiepCopPerdAIV(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdAIVColumn), Me.dtBIL_006.RiepCopPerdAIVColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepCopPerdIAIV() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIAIVColumn), Me.dtBIL_006.RiepCopPerdIAIVColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtBIL_006.RiepCopPerdIAIVColumn), value, Me.dtBIL_006.RiepCopPerdIAIVColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiepCopPerdIAIV(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIAIVColumn), Me.dtBIL_006.RiepCopPerdIAIVColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepCopPerdIIAIV() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIIAIVColumn), Me.dtBIL_006.RiepCopPerdIIAIVColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtBIL_006.RiepCopPerdIIAIVColumn), value, Me.dtBIL_006.RiepCopPerdIIAIVColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiepCopPerdIIAIV(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIIAIVColumn), Me.dtBIL_006.RiepCopPerdIIAIVColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepCopPerdIIIAIV() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIIIAIVColumn), Me.dtBIL_006.RiepCopPerdIIIAIVColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtBIL_006.RiepCopPerdIIIAIVColumn), value, Me.dtBIL_006.RiepCopPerdIIIAIVColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiepCopPerdIIIAIV(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIIIAIVColumn), Me.dtBIL_006.RiepCopPerdIIIAIVColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepAltreAIV() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepAltreAIVColumn), Me.dtBIL_006.RiepAltreAIVColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtBIL_006.RiepAltreAIVColumn), value, Me.dtBIL_006.RiepAltreAIVColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiepAltreAIV(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepAltreAIVColumn), Me.dtBIL_006.RiepAltreAIVColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepAltreIAIV() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIAIVColumn), Me.dtBIL_006.RiepAltreIAIVColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtBIL_006.RiepAltreIAIVColumn), value, Me.dtBIL_006.RiepAltreIAIVColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiepAltreIAIV(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIAIVColumn), Me.dtBIL_006.RiepAltreIAIVColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepAltreIIAIV() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIIAIVColumn), Me.dtBIL_006.RiepAltreIIAIVColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtBIL_006.RiepAltreIIAIVColumn), value, Me.dtBIL_006.RiepAltreIIAIVColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiepAltreIIAIV(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIIAIVColumn), Me.dtBIL_006.RiepAltreIIAIVColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepAltreIIIAIV() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIIIAIVColumn), Me.dtBIL_006.RiepAltreIIIAIVColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtBIL_006.RiepAltreIIIAIVColumn), value, Me.dtBIL_006.RiepAltreIIIAIVColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiepAltreIIIAIV(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIIIAIVColumn), Me.dtBIL_006.RiepAltreIIIAIVColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Text fields have no sign overload. GetFieldString receives only the cell and the column
        ''' name, so no flag reaches it.
        ''' </summary>
        Public Property OrigineAV() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_006.OrigineAVColumn), Me.dtBIL_006.OrigineAVColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_006.OrigineAVColumn), value, Me.dtBIL_006.OrigineAVColumn.ColumnName)
            End Set
        End Property

        Public Property PossibAV() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_006.PossibAVColumn), Me.dtBIL_006.PossibAVColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_006.PossibAVColumn), value, Me.dtBIL_006.PossibAVColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This group repeats the AIV layout with bridator own columns. When a property is copied from
        ''' another group, the column must be changed in the getter, the setter and the overload. If
        ''' one is missed, the value is read from one column and written to another.
        ''' </summary>
        Public Property QuotaAV() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.QuotaAVColumn), Me.dtBIL_006.QuotaAVColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtBIL_006.QuotaAVColumn), value, Me.dtBIL_006.QuotaAVColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Same forwarding rule as the AIV overloads: QuotaAV(False) matches QuotaAV, and any other
        ''' flag value is handed to GetFieldlong unchanged.
        ''' </summary>
        Public ReadOnly Property QuotaAV(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.QuotaAVColumn), Me.dtBIL_006.QuotaAVColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepCopPerdAV() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdAVColumn), Me.dtBIL_006.RiepCopPerdAVColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtBIL_006.RiepCopPerdAVColumn), value, Me.dtBIL_006.RiepCopPerdAVColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiepCopPerdAV(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdAVColumn), Me.dtBIL_006.RiepCopPerdAVColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepCopPerdIAV() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIAVColumn), Me.dtBIL_006.RiepCopPerdIAVColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtBIL_006.RiepCopPerdIAVColumn), value, Me.dtBIL_006.RiepCopPerdIAVColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiepCopPerdIAV(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIAVColumn), Me.dtBIL_006.RiepCopPerdIAVColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepCopPerdIIAV() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIIAVColumn), Me.dtBIL_006.RiepCopPerdIIAVColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtBIL_006.RiepCopPerdIIAVColumn), value, Me.dtBIL_006.RiepCopPerdIIAVColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiepCopPerdIIAV(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIIAVColumn), Me.dtBIL_006.RiepCopPerdIIAVColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepCopPerdIIIAV() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIIIAVColumn), Me.dtBIL_006.RiepCopPerdIIIAVColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtBIL_006.RiepCopPerdIIIAVColumn), value, Me.dtBIL_006.RiepCopPerdIIIAVColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiepCopPerdIIIAV(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIIIAVColumn), Me.dtBIL_006.RiepCopPerdIIIAVColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepAltreAV() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepAltreAVColumn), Me.dtBIL_006.RiepAltreAVColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtBIL_006.RiepAltreAVColumn), value, Me.dtBIL_006.RiepAltreAVColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiepAltreAV(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepAltreAVColumn), Me.dtBIL_006.RiepAltreAVColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepAltreIAV() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIAVColumn), Me.dtBIL_006.RiepAltreIAVColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtBIL_006.RiepAltreIAVColumn), value, Me.dtBIL_006.RiepAltreIAVColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiepAltreIAV(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIAVColumn), Me.dtBIL_006.RiepAltreIAVColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepAltreIIAV() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIIAVColumn), Me.dtBIL_006.RiepAltreIIAVColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtBIL_006.RiepAltreIIAVColumn), value, Me.dtBIL_006.RiepAltreIIAVColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiepAltreIIAV(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIIAVColumn), Me.dtBIL_006.RiepAltreIIAVColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepAltreIIIAV() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIIIAVColumn), Me.dtBIL_006.RiepAltreIIIAVColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtBIL_006.RiepAltreIIIAVColumn), value, Me.dtBIL_006.RiepAltreIIIAVColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiepAltreIIIAV(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIIIAVColumn), Me.dtBIL_006.RiepAltreIIIAVColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The AVI1 group starts with the same two text fields as the AV group, but each one is
        ''' bound to bridator own AVI1 column.
        ''' </summary>
        Public Property OrigineAVI1() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_006.OrigineAVI1Column), Me.dtBIL_006.OrigineAVI1Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_006.OrigineAVI1Column), value, Me.dtBIL_006.OrigineAVI1Column.ColumnName)
            End Set
        End Property

        Public Property PossibAVI1() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_006.PossibAVI1Column), Me.dtBIL_006.PossibAVI1Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_006.PossibAVI1Column), value, Me.dtBIL_006.PossibAVI1Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Unlike the other Quota and Riep amounts, this field has only the parameterless form.
        ''' Callers cannot pass a sign flag for it, and every read goes through GetFieldlong with
        ''' False.
        ''' </summary>
        Public Property QuotaAVI1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.QuotaAVI1Column), Me.dtBIL_006.QuotaAVI1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtBIL_006.QuotaAVI1Column), value, Me.dtBIL_006.QuotaAVI1Column.ColumnName)
            End Set
        End Property

    End Class

End Class
