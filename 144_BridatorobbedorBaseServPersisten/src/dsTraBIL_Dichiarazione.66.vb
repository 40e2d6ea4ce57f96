Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    Partial Public Class _BIL_006Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Read-only overload. The caller chooses how a negative amount comes back by passing
        ''' bolNegative straight to GetFieldlong. This overload has no setter.
        ''' </summary>
        Public ReadOnly Property RiepCopPerdAVI5(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.RiepCopPerdAVI5Column), dtBIL_006.RiepCopPerdAVI5Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' The parameterless form hard-codes False, so RiepCopPerdIAVI5 and RiepCopPerdIAVI5(False)
        ''' always read the same cell with the same handling. If either one is retargeted to another
        ''' column, the other must follow or the two will disagree.
        ''' </summary>
        Public Property RiepCopPerdIAVI5() As Long
            Get
                ' Amounts are typed Long, so only whole values pass through these properties. A
                ' fractional amount cannot be set or read here.
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.RiepCopPerdIAVI5Column), dtBIL_006.RiepCopPerdIAVI5Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                ' The cell passed to SetField and the name passed with it come from the same
                ' column object. Changing one without the other would pair one column's value with
                ' another column's name.
                MyBase.SetField(MyBase.Item(dtBIL_006.RiepCopPerdIAVI5Column), Value, dtBIL_006.RiepCopPerdIAVI5Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Same column as the property above. Only the flag passed to GetFieldlong differs, so this
        ''' overload never reads a separate stored value.
        ''' </summary>
        Public ReadOnly Property RiepCopPerdIAVI5(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.RiepCopPerdIAVI5Column), dtBIL_006.RiepCopPerdIAVI5Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Same pattern for line II: a plain get/set that reads with False, plus a read-only
        ''' overload that takes the flag.
        ''' </summary>
        Public Property RiepCopPerdIIAVI5() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.RiepCopPerdIIAVI5Column), dtBIL_006.RiepCopPerdIIAVI5Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.RiepCopPerdIIAVI5Column), Value, dtBIL_006.RiepCopPerdIIAVI5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RiepCopPerdIIAVI5(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.RiepCopPerdIIAVI5Column), dtBIL_006.RiepCopPerdIIAVI5Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Same pattern for line III. Each I/II/III line is stored in bridator own column, so nothing
        ''' here keeps them consistent with the A total.
        ''' </summary>
        Public Property RiepCopPerdIIIAVI5() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.RiepCopPerdIIIAVI5Column), dtBIL_006.RiepCopPerdIIIAVI5Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.RiepCopPerdIIIAVI5Column), Value, dtBIL_006.RiepCopPerdIIIAVI5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RiepCopPerdIIIAVI5(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.RiepCopPerdIIIAVI5Column), dtBIL_006.RiepCopPerdIIIAVI5Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The RiepAltre*AVI5 group mirrors the RiepCopPerd*AVI5 group: an A line plus I, II and
        ''' III. Each line has a get/set that passes False and a read-only flag overload on the same
        ''' column.
        ''' </summary>
        Public Property RiepAltreAVI5() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.RiepAltreAVI5Column), dtBIL_006.RiepAltreAVI5Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.RiepAltreAVI5Column), Value, dtBIL_006.RiepAltreAVI5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RiepAltreAVI5(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.RiepAltreAVI5Column), dtBIL_006.RiepAltreAVI5Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property RiepAltreIAVI5() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.RiepAltreIAVI5Column), dtBIL_006.RiepAltreIAVI5Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.RiepAltreIAVI5Column), Value, dtBIL_006.RiepAltreIAVI5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RiepAltreIAVI5(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.RiepAltreIAVI5Column), dtBIL_006.RiepAltreIAVI5Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property RiepAltreIIAVI5() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.RiepAltreIIAVI5Column), dtBIL_006.RiepAltreIIAVI5Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.RiepAltreIIAVI5Column), Value, dtBIL_006.RiepAltreIIAVI5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RiepAltreIIAVI5(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.RiepAltreIIAVI5Column), dtBIL_006.RiepAltreIIAVI5Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property RiepAltreIIIAVI5() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.RiepAltreIIIAVI5Column), dtBIL_006.RiepAltreIIIAVI5Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.RiepAltreIIIAVI5Column), Value, dtBIL_006.RiepAltreIIIAVI5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RiepAltreIIIAVI5(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.RiepAltreIIIAVI5Column), dtBIL_006.RiepAltreIIIAVI5Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Text fields go through GetFieldString, which takes no negative flag, so string
        ''' properties have no read-only overload.
        ''' </summary>
        Public Property OrigineAVI6() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_006.OrigineAVI6Column), dtBIL_006.OrigineAVI6Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' The setter takes the string as given and passes it unchanged to SetField
                ' together with the column name.
                MyBase.SetField(MyBase.Item(dtBIL_006.OrigineAVI6Column), Value, dtBIL_006.OrigineAVI6Column.ColumnName)
            End Set
        End Property
        Public Property PossibAVI6() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_006.PossibAVI6Column), dtBIL_006.PossibAVI6Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dtBIL_006.PossibAVI6Column), Value, dtBIL_006.PossibAVI6Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' QuotaAVI6 is an amount, not text, so it follows the numeric pair pattern even though it
        ''' sits beside the AVI6 text fields.
        ''' </summary>
        Public Property QuotaAVI6() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.QuotaAVI6Column), dtBIL_006.QuotaAVI6Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.QuotaAVI6Column), Value, dtBIL_006.QuotaAVI6Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property QuotaAVI6(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.QuotaAVI6Column), dtBIL_006.QuotaAVI6Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' The AVI6 summary lines repeat the AVI5 layout column for column. Adding a line to one
        ''' group means adding the matching get/set and flag overload by hand in the other.
        ''' </summary>
        Public Property RiepCopPerdAVI6() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.RiepCopPerdAVI6Column), dtBIL_006.RiepCopPerdAVI6Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.RiepCopPerdAVI6Column), Value, dtBIL_006.RiepCopPerdAVI6Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RiepCopPerdAVI6(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.RiepCopPerdAVI6Column), dtBIL_006.RiepCopPerdAVI6Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property RiepCopPerdIAVI6() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.RiepCopPerdIAVI6Column), dtBIL_006.RiepCopPerdIAVI6Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.RiepCopPerdIAVI6Column), Value, dtBIL_006.RiepCopPerdIAVI6Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RiepCopPerdIAVI6(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.RiepCopPerdIAVI6Column), dtBIL_006.RiepCopPerdIAVI6Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property RiepCopPerdIIAVI6() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.RiepCopPerdIIAVI6Column), dtBIL_006.RiepCopPerdIIAVI6Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.RiepCopPerdIIAVI6Column), Value, dtBIL_006.RiepCopPerdIIAVI6Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RiepCopPerdIIAVI6(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.RiepCopPerdIIAVI6Column), dtBIL_006.RiepCopPerdIIAVI6Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property RiepCopPerdIIIAVI6() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.RiepCopPerdIIIAVI6Column), dtBIL_006.RiepCopPerdIIIAVI6Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.RiepCopPerdIIIAVI6Column), Value, dtBIL_006.RiepCopPerdIIIAVI6Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RiepCopPerdIIIAVI6(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.RiepCopPerdIIIAVI6Column), dtBIL_006.RiepCopPerdIIIAVI6Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' RiepAltre*AVI6 matches RiepAltre*AVI5: four columns A, I, II, III, each reachable with
        ''' either negative-value handling.
        ''' </summary>
        Public Property RiepAltreAVI6() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.RiepAltreAVI6Column), dtBIL_006.RiepAltreAVI6Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.RiepAltreAVI6Column), Value, dtBIL_006.RiepAltreAVI6Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RiepAltreAVI6(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.RiepAltreAVI6Column), dtBIL_006.RiepAltreAVI6Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property RiepAltreIAVI6() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.RiepAltreIAVI6Column), dtBIL_006.RiepAltreIAVI6Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.RiepAltreIAVI6Column), Value, dtBIL_006.RiepAltreIAVI6Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RiepAltreIAVI6(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.RiepAltreIAVI6Column), dtBIL_006.RiepAltreIAVI6Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property RiepAltreIIAVI6() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.RiepAltreIIAVI6Column), dtBIL_006.RiepAltreIIAVI6Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.RiepAltreIIAVI6Column), Value, dtBIL_006.RiepAltreIIAVI6Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RiepAltreIIAVI6(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.RiepAltreIIAVI6Column), dtBIL_006.RiepAltreIIAVI6Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property RiepAltreIIIAVI6() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.RiepAltreIIIAVI6Column), dtBIL_006.RiepAltreIIIAVI6Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.RiepAltreIIIAVI6Column), Value, dtBIL_006.RiepAltreIIIAVI6Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RiepAltreIIIAVI6(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.RiepAltreIIIAVI6Column), dtBIL_006.RiepAltreIIIAVI6Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The AVI7 text fields follow the AVI6 ones, with the same string read and write and no
        ''' flag.
        ''' </summary>
        Public Property OrigineAVI7() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_006.OrigineAVI7Column), dtBIL_006.OrigineAVI7Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dtBIL_006.OrigineAVI7Column), Value, dtBIL_006.OrigineAVI7Column.ColumnName)
            End Set
        End Property
        Public Property PossibAVI7() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_006.PossibAVI7Column), dtBIL_006.PossibAVI7Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dtBIL_006.PossibAVI7Column), Value, dtBIL_006.PossibAVI7Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' QuotaAVI7 reads bridator column with False unless the caller uses the overload below to pass
        ''' another flag.
        ''' </summary>
        Public Property QuotaAVI7() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.QuotaAVI7Column), dtBIL_006.QuotaAVI7Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.QuotaAVI7Column), Value, dtBIL_006.QuotaAVI7Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property QuotaAVI7(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.QuotaAVI7Column), dtBIL_006.QuotaAVI7Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' RiepCopPerdAVI7 is the last accessor pair in this row. Any code that walks the AVI5,
        ''' AVI6 and AVI7 groups by name must stop at the A line here.
        ''' </summary>
        Public Property RiepCopPerdAVI7() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.RiepCopPerdAVI7Column), dtBIL_006.RiepCopPerdAVI7Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.RiepCopPerdAVI7Column), Value, dtBIL_006.RiepCopPerdAVI7Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Like every flag overload in this class, this one is read-only. Writes to the column go
        ''' only through the parameterless property above.
        ''' </summary>
        Public ReadOnly Property RiepCopPerdAVI7(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.RiepCopPerdAVI7Column), dtBIL_006.RiepCopPerdAVI7Column.ColumnName, bolNegative)
            End Get
        End Property


    End Class

End Class
