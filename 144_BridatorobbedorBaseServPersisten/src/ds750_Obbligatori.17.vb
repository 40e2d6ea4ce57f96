Partial Public Class ds750_Obbligatori
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_027Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Each amount is a pair: this read-write property and a read-only overload that takes
        ''' bolNegative. VB picks between them by argument count, so S18_c5_Ires uses the
        ''' default read and S18_c5_Ires(True) reads with negatives allowed. Writes go only
        ''' through this form without arguments.
        ''' </summary>
        Public Property S18_c5_Ires() As Long
            Get
                ' The plain getter always passes False for the negative flag, so a caller that
                ' needs a figure below zero must use the overload. Changing this literal
                ' changes every plain read of the column. Me(column) indexes the row by the
                ' DataColumn object, not by ordinal, so reordering the table's columns does
                ' not move the value.
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S18_c5_IresColumn), Me.dt750_027.S18_c5_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' The setter takes no sign flag. Whether a stored negative comes back depends
                ' on which getter the caller uses.
                MyBase.SetField(Of Long)(Me(Me.dt750_027.S18_c5_IresColumn), value, Me.dt750_027.S18_c5_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S18_c5_Ires(ByVal bolNegative As Boolean) As Long
            Get
                ' bolNegative goes straight to the helper, so passing False gives the same
                ' result as the plain getter above.
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S18_c5_IresColumn), Me.dt750_027.S18_c5_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The S19 amounts c1 to c4 are four separate columns. This row neither sums them nor
        ''' checks them against S20_Ires, so any relation between them is up to the caller.
        ''' </summary>
        Public Property S19_c1_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S19_c1_IresColumn), Me.dt750_027.S19_c1_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.S19_c1_IresColumn), value, Me.dt750_027.S19_c1_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S19_c1_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S19_c1_IresColumn), Me.dt750_027.S19_c1_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S19_c2_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S19_c2_IresColumn), Me.dt750_027.S19_c2_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.S19_c2_IresColumn), value, Me.dt750_027.S19_c2_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S19_c2_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S19_c2_IresColumn), Me.dt750_027.S19_c2_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S19_c3_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S19_c3_IresColumn), Me.dt750_027.S19_c3_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.S19_c3_IresColumn), value, Me.dt750_027.S19_c3_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S19_c3_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S19_c3_IresColumn), Me.dt750_027.S19_c3_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S19_c4_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S19_c4_IresColumn), Me.dt750_027.S19_c4_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.S19_c4_IresColumn), value, Me.dt750_027.S19_c4_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S19_c4_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S19_c4_IresColumn), Me.dt750_027.S19_c4_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S20_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S20_IresColumn), Me.dt750_027.S20_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.S20_IresColumn), value, Me.dt750_027.S20_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S20_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S20_IresColumn), Me.dt750_027.S20_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The RF, Tra and Man amounts are three independent columns. Nothing in this row keeps
        ''' them consistent with each other, so a total across them must be built by the caller.
        ''' </summary>
        Public Property ImpSosDedExRF() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.ImpSosDedExRFColumn), Me.dt750_027.ImpSosDedExRFColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.ImpSosDedExRFColumn), value, Me.dt750_027.ImpSosDedExRFColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSosDedExRF(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.ImpSosDedExRFColumn), Me.dt750_027.ImpSosDedExRFColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSosDedExTra() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.ImpSosDedExTraColumn), Me.dt750_027.ImpSosDedExTraColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.ImpSosDedExTraColumn), value, Me.dt750_027.ImpSosDedExTraColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSosDedExTra(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.ImpSosDedExTraColumn), Me.dt750_027.ImpSosDedExTraColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSosDedExMan() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.ImpSosDedExManColumn), Me.dt750_027.ImpSosDedExManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.ImpSosDedExManColumn), value, Me.dt750_027.ImpSosDedExManColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSosDedExMan(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.ImpSosDedExManColumn), Me.dt750_027.ImpSosDedExManColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' N3DaRE and N3DaRE_Ires are separate columns. Writing one never updates the other.
        ''' </summary>
        Public Property N3DaRE() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N3DaREColumn), Me.dt750_027.N3DaREColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.N3DaREColumn), value, Me.dt750_027.N3DaREColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N3DaRE(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N3DaREColumn), Me.dt750_027.N3DaREColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N3DaRE_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N3DaRE_IresColumn), Me.dt750_027.N3DaRE_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.N3DaRE_IresColumn), value, Me.dt750_027.N3DaRE_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N3DaRE_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N3DaRE_IresColumn), Me.dt750_027.N3DaRE_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The base, Tra and Man erogation amounts are stored independently, like the
        ''' ImpSosDedEx group. Setting one leaves the others unchanged.
        ''' </summary>
        Public Property N17ErogCalam() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N17ErogCalamColumn), Me.dt750_027.N17ErogCalamColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.N17ErogCalamColumn), value, Me.dt750_027.N17ErogCalamColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17ErogCalam(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N17ErogCalamColumn), Me.dt750_027.N17ErogCalamColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17ErogCalamTra() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N17ErogCalamTraColumn), Me.dt750_027.N17ErogCalamTraColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.N17ErogCalamTraColumn), value, Me.dt750_027.N17ErogCalamTraColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17ErogCalamTra(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N17ErogCalamTraColumn), Me.dt750_027.N17ErogCalamTraColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17ErogCalamMan() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N17ErogCalamManColumn), Me.dt750_027.N17ErogCalamManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.N17ErogCalamManColumn), value, Me.dt750_027.N17ErogCalamManColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17ErogCalamMan(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N17ErogCalamManColumn), Me.dt750_027.N17ErogCalamManColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' NumRighiS45 is a Short counter read through GetFieldShort, which takes no negative
        ''' flag. For that reason it has no bolNegative overload, unlike the Long amounts.
        ''' Callers holding an Integer count must narrow it to Short; CShort throws
        ''' OverflowException above 32767 or below -32768.
        ''' </summary>
        Public Property NumRighiS45() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_027.NumRighiS45Column), Me.dt750_027.NumRighiS45Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                MyBase.SetField(Of Short)(Me(Me.dt750_027.NumRighiS45Column), value, Me.dt750_027.NumRighiS45Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' CI_RedE, F, G and D follow the same pair pattern. D being declared after G has no
        ''' effect, because each property targets bridator column by member and not by position.
        ''' </summary>
        Public Property CI_RedE() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.CI_RedEColumn), Me.dt750_027.CI_RedEColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.CI_RedEColumn), value, Me.dt750_027.CI_RedEColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CI_RedE(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.CI_RedEColumn), Me.dt750_027.CI_RedEColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CI_RedF() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.CI_RedFColumn), Me.dt750_027.CI_RedFColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.CI_RedFColumn), value, Me.dt750_027.CI_RedFColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CI_RedF(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.CI_RedFColumn), Me.dt750_027.CI_RedFColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CI_RedG() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.CI_RedGColumn), Me.dt750_027.CI_RedGColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.CI_RedGColumn), value, Me.dt750_027.CI_RedGColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CI_RedG(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.CI_RedGColumn), Me.dt750_027.CI_RedGColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CI_RedD() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.CI_RedDColumn), Me.dt750_027.CI_RedDColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.CI_RedDColumn), value, Me.dt750_027.CI_RedDColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CI_RedD(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.CI_RedDColumn), Me.dt750_027.CI_RedDColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ReddImmEsIVIE() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.ReddImmEsIVIEColumn), Me.dt750_027.ReddImmEsIVIEColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.ReddImmEsIVIEColumn), value, Me.dt750_027.ReddImmEsIVIEColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ReddImmEsIVIE(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.ReddImmEsIVIEColumn), Me.dt750_027.ReddImmEsIVIEColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The two S124 totals use the same Long pair pattern. Reading either without the flag
        ''' uses the default negative handling.
        ''' </summary>
        Public Property S124DetrTotStartUpc3() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S124DetrTotStartUpc3Column), Me.dt750_027.S124DetrTotStartUpc3Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.S124DetrTotStartUpc3Column), value, Me.dt750_027.S124DetrTotStartUpc3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S124DetrTotStartUpc3(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S124DetrTotStartUpc3Column), Me.dt750_027.S124DetrTotStartUpc3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S124DetrTotPMc4() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S124DetrTotPMc4Column), Me.dt750_027.S124DetrTotPMc4Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.S124DetrTotPMc4Column), value, Me.dt750_027.S124DetrTotPMc4Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S124DetrTotPMc4(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S124DetrTotPMc4Column), Me.dt750_027.S124DetrTotPMc4Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' ImpDaPDS is stored as Short, like NumRighiS45, not as Long like the other amounts.
        ''' It is therefore limited to -32768 to 32767 and has no negative-read overload; a Long
        ''' value must be narrowed before it can be assigned here.
        ''' </summary>
        Public Property ImpDaPDS() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_027.ImpDaPDSColumn), Me.dt750_027.ImpDaPDSColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                MyBase.SetField(Of Short)(Me(Me.dt750_027.ImpDaPDSColumn), value, Me.dt750_027.ImpDaPDSColumn.ColumnName)
            End Set
        End Property

    End Class

End Class
