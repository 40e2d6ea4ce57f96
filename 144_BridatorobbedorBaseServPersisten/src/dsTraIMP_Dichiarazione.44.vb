Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraIMP_Dichiarazione
    Inherits DataSetBase

    Partial Class _IMP_072Row
        Inherits DataRowBase

        ''' <summary>
        ''' Each amount is exposed as a pair. One is this read/write property; the other is a
        ''' read-only overload of the same name that takes a Boolean. VB picks between them by
        ''' argument count: row.AV_CreAltriC1 calls this one and row.AV_CreAltriC1(True) calls the
        ''' overload. Both halves must name the same column. If a pair is copied and only one half
        ''' is edited, reads and writes will reach different fields.
        ''' </summary>
        Public Property AV_CreAltriC1() As Long
            Get
                ' The flag is fixed at False here, so this getter always returns the same result
                ' as AV_CreAltriC1(False).
                Return MyBase.GetFieldlong(Me(Me.dtIMP_072.AV_CreAltriC1Column), dtIMP_072.AV_CreAltriC1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' Writing has no flagged form because the overload below is ReadOnly. Every store
                ' goes through this setter, however the value is later read back. The value is a
                ' Long, so an amount with decimals has to be converted by the caller before it is
                ' assigned.
                MyBase.SetField(Of Long)(Me.Item(Me.dtIMP_072.AV_CreAltriC1Column), value, dtIMP_072.AV_CreAltriC1Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This form is the only way to pass True for this column, since every parameterless getter
        ''' in this class hard-codes False. Use it only where the base row's sign-adjusted handling
        ''' is wanted.
        ''' </summary>
        Public ReadOnly Property AV_CreAltriC1(ByVal bolNegative As Boolean) As Long
            Get
                ' Same column and column name as the getter above. Only the third argument
                ' differs, and it is forwarded from the caller unchanged.
                Return MyBase.GetFieldlong(Me(Me.dtIMP_072.AV_CreAltriC1Column), dtIMP_072.AV_CreAltriC1Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Same pair pattern as AV_CreAltriC1. The getter fixes the flag at False, the overload
        ''' forwards the caller's flag, and writes go only through the setter.
        ''' </summary>
        Public Property AV_CreAltriTrust() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_072.AV_CreAltriTrustColumn), dtIMP_072.AV_CreAltriTrustColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me.Item(Me.dtIMP_072.AV_CreAltriTrustColumn), value, dtIMP_072.AV_CreAltriTrustColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AV_CreAltriTrust(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_072.AV_CreAltriTrustColumn), dtIMP_072.AV_CreAltriTrustColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AV_RitC1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_072.AV_RitC1Column), dtIMP_072.AV_RitC1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me.Item(Me.dtIMP_072.AV_RitC1Column), value, dtIMP_072.AV_RitC1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AV_RitC1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_072.AV_RitC1Column), dtIMP_072.AV_RitC1Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The Trust and C1 members are separate columns with separate pairs. Writing one never
        ''' changes the other through this class.
        ''' </summary>
        Public Property AV_RitTrust() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_072.AV_RitTrustColumn), dtIMP_072.AV_RitTrustColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me.Item(Me.dtIMP_072.AV_RitTrustColumn), value, dtIMP_072.AV_RitTrustColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AV_RitTrust(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_072.AV_RitTrustColumn), dtIMP_072.AV_RitTrustColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' AV_EccTrasC1 has no Trust counterpart in this row, unlike AV_AccTrasC1, AV_ImpEstereC1
        ''' and the AV_CreAltri and AV_Rit groups. A new column needs both halves of bridator pair added
        ''' by hand.
        ''' </summary>
        Public Property AV_EccTrasC1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_072.AV_EccTrasC1Column), dtIMP_072.AV_EccTrasC1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me.Item(Me.dtIMP_072.AV_EccTrasC1Column), value, dtIMP_072.AV_EccTrasC1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AV_EccTrasC1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_072.AV_EccTrasC1Column), dtIMP_072.AV_EccTrasC1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AV_AccTrasC1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_072.AV_AccTrasC1Column), dtIMP_072.AV_AccTrasC1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me.Item(Me.dtIMP_072.AV_AccTrasC1Column), value, dtIMP_072.AV_AccTrasC1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AV_AccTrasC1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_072.AV_AccTrasC1Column), dtIMP_072.AV_AccTrasC1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AV_AccTrasTrust() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_072.AV_AccTrasTrustColumn), dtIMP_072.AV_AccTrasTrustColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me.Item(Me.dtIMP_072.AV_AccTrasTrustColumn), value, dtIMP_072.AV_AccTrasTrustColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AV_AccTrasTrust(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_072.AV_AccTrasTrustColumn), dtIMP_072.AV_AccTrasTrustColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AV_ImpEstereC1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_072.AV_ImpEstereC1Column), dtIMP_072.AV_ImpEstereC1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me.Item(Me.dtIMP_072.AV_ImpEstereC1Column), value, dtIMP_072.AV_ImpEstereC1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AV_ImpEstereC1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_072.AV_ImpEstereC1Column), dtIMP_072.AV_ImpEstereC1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AV_ImpEstereTrust() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_072.AV_ImpEstereTrustColumn), dtIMP_072.AV_ImpEstereTrustColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me.Item(Me.dtIMP_072.AV_ImpEstereTrustColumn), value, dtIMP_072.AV_ImpEstereTrustColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AV_ImpEstereTrust(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_072.AV_ImpEstereTrustColumn), dtIMP_072.AV_ImpEstereTrustColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' ProventiC1 and ProventiC2 are independent columns. Each pair reads and writes only bridator
        ''' own column, even though the names differ by one character.
        ''' </summary>
        Public Property ProventiC1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_072.ProventiC1Column), dtIMP_072.ProventiC1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me.Item(Me.dtIMP_072.ProventiC1Column), value, dtIMP_072.ProventiC1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ProventiC1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_072.ProventiC1Column), dtIMP_072.ProventiC1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ProventiC2() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_072.ProventiC2Column), dtIMP_072.ProventiC2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me.Item(Me.dtIMP_072.ProventiC2Column), value, dtIMP_072.ProventiC2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ProventiC2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_072.ProventiC2Column), dtIMP_072.ProventiC2Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Each amount from here on follows the same two-member pattern. A change to how one column
        ''' is read, such as a different default flag, has to be repeated in every getter to keep
        ''' the class consistent.
        ''' </summary>
        Public Property PlusvNoIrap() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_072.PlusvNoIrapColumn), dtIMP_072.PlusvNoIrapColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me.Item(Me.dtIMP_072.PlusvNoIrapColumn), value, dtIMP_072.PlusvNoIrapColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property PlusvNoIrap(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_072.PlusvNoIrapColumn), dtIMP_072.PlusvNoIrapColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property PlusvPatr() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_072.PlusvPatrColumn), dtIMP_072.PlusvPatrColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me.Item(Me.dtIMP_072.PlusvPatrColumn), value, dtIMP_072.PlusvPatrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property PlusvPatr(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_072.PlusvPatrColumn), dtIMP_072.PlusvPatrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property PerdScomC2() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_072.PerdScomC2Column), dtIMP_072.PerdScomC2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me.Item(Me.dtIMP_072.PerdScomC2Column), value, dtIMP_072.PerdScomC2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property PerdScomC2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_072.PerdScomC2Column), dtIMP_072.PerdScomC2Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' ReddImpC1 and ReddImpC2 are separate columns, like the Proventi pair. Nothing in this
        ''' class derives one from the other.
        ''' </summary>
        Public Property ReddImpC1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_072.ReddImpC1Column), dtIMP_072.ReddImpC1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me.Item(Me.dtIMP_072.ReddImpC1Column), value, dtIMP_072.ReddImpC1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ReddImpC1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_072.ReddImpC1Column), dtIMP_072.ReddImpC1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ReddImpC2() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_072.ReddImpC2Column), dtIMP_072.ReddImpC2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me.Item(Me.dtIMP_072.ReddImpC2Column), value, dtIMP_072.ReddImpC2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ReddImpC2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_072.ReddImpC2Column), dtIMP_072.ReddImpC2Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' F96 and F97 follow the same pair pattern. The property names must stay equal to the
        ''' column accessor names used inside them, because nothing else ties a property to bridator
        ''' column.
        ''' </summary>
        Public Property F96() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_072.F96Column), dtIMP_072.F96Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me.Item(Me.dtIMP_072.F96Column), value, dtIMP_072.F96Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F96(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_072.F96Column), dtIMP_072.F96Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F97() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_072.F97Column), dtIMP_072.F97Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me.Item(Me.dtIMP_072.F97Column), value, dtIMP_072.F97Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F97(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_072.F97Column), dtIMP_072.F97Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The four F98 columns are independent. Each pair touches only bridator own column, so
        ''' assigning F98_c1 leaves F98_c2 through F98_c4 as they were.
        ''' </summary>
        Public Property F98_c1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_072.F98_c1Column), dtIMP_072.F98_c1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me.Item(Me.dtIMP_072.F98_c1Column), value, dtIMP_072.F98_c1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F98_c1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_072.F98_c1Column), dtIMP_072.F98_c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F98_c2() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_072.F98_c2Column), dtIMP_072.F98_c2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me.Item(Me.dtIMP_072.F98_c2Column), value, dtIMP_072.F98_c2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F98_c2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_072.F98_c2Column), dtIMP_072.F98_c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F98_c3() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_072.F98_c3Column), dtIMP_072.F98_c3Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me.Item(Me.dtIMP_072.F98_c3Column), value, dtIMP_072.F98_c3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F98_c3(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_072.F98_c3Column), dtIMP_072.F98_c3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F98_c4() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_072.F98_c4Column), dtIMP_072.F98_c4Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me.Item(Me.dtIMP_072.F98_c4Column), value, dtIMP_072.F98_c4Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The flagged overload is the last member, and the class adds no state beyond the table
        ''' reference. Values live only in the underlying DataRow columns.
        ''' </summary>
        Public ReadOnly Property F98_c4(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_072.F98_c4Column), dtIMP_072.F98_c4Column.ColumnName, bolNegative)
            End Get
        End Property
    End Class

End Class
