Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _BIL_008Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Public Property TotRicaviEcc() As Int64
            Get
                ' Passing False asks GetFieldlong for the value with no sign change. Callers that
                ' need the other form use the overload that takes bolNegative.
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.TotRicaviEccColumn), Me.dtBIL_008.TotRicaviEccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                ' The setter hands both the current cell value and the column name to SetField. It
                ' writes only this column, and no other total in the row is updated as a result.
                MyBase.SetField(Me(Me.dtBIL_008.TotRicaviEccColumn), value, Me.dtBIL_008.TotRicaviEccColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This read-only overload forwards the caller's bolNegative flag to GetFieldlong, while
        ''' the parameterless getter always passes False. The base class applies the flag, so the
        ''' result may differ in sign from the stored value. Writes can only go through the
        ''' parameterless property, and the flag never changes what is stored.
        ''' </summary>
        Public ReadOnly Property TotRicaviEcc(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.TotRicaviEccColumn), Me.dtBIL_008.TotRicaviEccColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' String columns are read through GetFieldString, which has no sign parameter. What comes
        ''' back for a null cell is up to the base class.
        ''' </summary>
        Public Property CommRicaviEcc() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_008.CommRicaviEccColumn), Me.dtBIL_008.CommRicaviEccColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_008.CommRicaviEccColumn), value, Me.dtBIL_008.CommRicaviEccColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This text column sits next to the cost totals but is independent of TotCostiEcc. Writing
        ''' one does not touch the other.
        ''' </summary>
        Public Property IntroCostiEcc() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_008.IntroCostiEccColumn), Me.dtBIL_008.IntroCostiEccColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_008.IntroCostiEccColumn), value, Me.dtBIL_008.IntroCostiEccColumn.ColumnName)
            End Set
        End Property

        Public Property TotCostiEcc() As Int64
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.TotCostiEccColumn), Me.dtBIL_008.TotCostiEccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(Me(Me.dtBIL_008.TotCostiEccColumn), value, Me.dtBIL_008.TotCostiEccColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotCostiEcc(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.TotCostiEccColumn), Me.dtBIL_008.TotCostiEccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CommCostiEcc() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_008.CommCostiEccColumn), Me.dtBIL_008.CommCostiEccColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_008.CommCostiEccColumn), value, Me.dtBIL_008.CommCostiEccColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This text column is independent of the Int16 DaImposte column that follows it.
        ''' </summary>
        Public Property IntroImposte() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_008.IntroImposteColumn), Me.dtBIL_008.IntroImposteColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_008.IntroImposteColumn), value, Me.dtBIL_008.IntroImposteColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Unlike the Int64 amounts, this Int16 column is read through GetFieldShort, which takes
        ''' no bolNegative flag. For that reason there is no overload that can return it with a sign
        ''' change.
        ''' </summary>
        Public Property DaImposte() As Int16
            Get
                Return MyBase.GetFieldShort(Me(Me.dtBIL_008.DaImposteColumn), Me.dtBIL_008.DaImposteColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                MyBase.SetField(Me(Me.dtBIL_008.DaImposteColumn), value, Me.dtBIL_008.DaImposteColumn.ColumnName)
            End Set
        End Property

        Public Property TotDiffTempDed() As Int64
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.TotDiffTempDedColumn), Me.dtBIL_008.TotDiffTempDedColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(Me(Me.dtBIL_008.TotDiffTempDedColumn), value, Me.dtBIL_008.TotDiffTempDedColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotDiffTempDed(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.TotDiffTempDedColumn), Me.dtBIL_008.TotDiffTempDedColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Each _IR property maps to a column separate from the one without the suffix. Setting one
        ''' of the pair never writes the other.
        ''' </summary>
        Public Property TotDiffTempDed_IR() As Int64
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.TotDiffTempDed_IRColumn), Me.dtBIL_008.TotDiffTempDed_IRColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(Me(Me.dtBIL_008.TotDiffTempDed_IRColumn), value, Me.dtBIL_008.TotDiffTempDed_IRColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotDiffTempDed_IR(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.TotDiffTempDed_IRColumn), Me.dtBIL_008.TotDiffTempDed_IRColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotDiffTempImp() As Int64
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.TotDiffTempImpColumn), Me.dtBIL_008.TotDiffTempImpColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(Me(Me.dtBIL_008.TotDiffTempImpColumn), value, Me.dtBIL_008.TotDiffTempImpColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotDiffTempImp(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.TotDiffTempImpColumn), Me.dtBIL_008.TotDiffTempImpColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotDiffTempImp_IR() As Int64
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.TotDiffTempImp_IRColumn), Me.dtBIL_008.TotDiffTempImp_IRColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(Me(Me.dtBIL_008.TotDiffTempImp_IRColumn), value, Me.dtBIL_008.TotDiffTempImp_IRColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotDiffTempImp_IR(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.TotDiffTempImp_IRColumn), Me.dtBIL_008.TotDiffTempImp_IRColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This net total is a column of bridator own and is not computed here from TotDiffTempDed and
        ''' TotDiffTempImp. Changing either of those leaves this value as it was until it is set
        ''' explicitly.
        ''' </summary>
        Public Property TotDiffTempNette() As Int64
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.TotDiffTempNetteColumn), Me.dtBIL_008.TotDiffTempNetteColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(Me(Me.dtBIL_008.TotDiffTempNetteColumn), value, Me.dtBIL_008.TotDiffTempNetteColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotDiffTempNette(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.TotDiffTempNetteColumn), Me.dtBIL_008.TotDiffTempNetteColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The _IR net total is stored separately from TotDiffTempNette and from the _IR deductible
        ''' and taxable totals. Each of the three must be written on bridator own.
        ''' </summary>
        Public Property TotDiffTempNette_IR() As Int64
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.TotDiffTempNette_IRColumn), Me.dtBIL_008.TotDiffTempNette_IRColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(Me(Me.dtBIL_008.TotDiffTempNette_IRColumn), value, Me.dtBIL_008.TotDiffTempNette_IRColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotDiffTempNette_IR(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.TotDiffTempNette_IRColumn), Me.dtBIL_008.TotDiffTempNette_IRColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' FdImpCorrDiffAnt and bridator _IR counterpart are two independent columns that share the same
        ''' getter and setter pattern.
        ''' </summary>
        Public Property FdImpCorrDiffAnt() As Int64
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.FdImpCorrDiffAntColumn), Me.dtBIL_008.FdImpCorrDiffAntColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(Me(Me.dtBIL_008.FdImpCorrDiffAntColumn), value, Me.dtBIL_008.FdImpCorrDiffAntColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property FdImpCorrDiffAnt(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.FdImpCorrDiffAntColumn), Me.dtBIL_008.FdImpCorrDiffAntColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FdImpCorrDiffAnt_IR() As Int64
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.FdImpCorrDiffAnt_IRColumn), Me.dtBIL_008.FdImpCorrDiffAnt_IRColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(Me(Me.dtBIL_008.FdImpCorrDiffAnt_IRColumn), value, Me.dtBIL_008.FdImpCorrDiffAnt_IRColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property FdImpCorrDiffAnt_IR(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.FdImpCorrDiffAnt_IRColumn), Me.dtBIL_008.FdImpCorrDiffAnt_IRColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' ImpDiffAnt is bridator own column, separate from FdImpCorrDiffAnt. Writing either one leaves
        ''' the other unchanged.
        ''' </summary>
        Public Property ImpDiffAnt() As Int64
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.ImpDiffAntColumn), Me.dtBIL_008.ImpDiffAntColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(Me(Me.dtBIL_008.ImpDiffAntColumn), value, Me.dtBIL_008.ImpDiffAntColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpDiffAnt(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.ImpDiffAntColumn), Me.dtBIL_008.ImpDiffAntColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpDiffAnt_IR() As Int64
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.ImpDiffAnt_IRColumn), Me.dtBIL_008.ImpDiffAnt_IRColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(Me(Me.dtBIL_008.ImpDiffAnt_IRColumn), value, Me.dtBIL_008.ImpDiffAnt_IRColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpDiffAnt_IR(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.ImpDiffAnt_IRColumn), Me.dtBIL_008.ImpDiffAnt_IRColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This text column is independent of CalcRiconciliazione and of the IRES reconciliation
        ''' amounts below it.
        ''' </summary>
        Public Property IncRiconciliazione() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_008.IncRiconciliazioneColumn), Me.dtBIL_008.IncRiconciliazioneColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_008.IncRiconciliazioneColumn), value, Me.dtBIL_008.IncRiconciliazioneColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This Int16 column is read through GetFieldShort with no sign option, the same way as
        ''' DaImposte.
        ''' </summary>
        Public Property CalcRiconciliazione() As Int16
            Get
                Return MyBase.GetFieldShort(Me(Me.dtBIL_008.CalcRiconciliazioneColumn), Me.dtBIL_008.CalcRiconciliazioneColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                MyBase.SetField(Me(Me.dtBIL_008.CalcRiconciliazioneColumn), value, Me.dtBIL_008.CalcRiconciliazioneColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' RisPrimaImpIres is the first of the IRES reconciliation amounts in this row. Like the
        ''' others, it has a read/write property and a read-only overload with a sign flag.
        ''' </summary>
        Public Property RisPrimaImpIres() As Int64
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.RisPrimaImpIresColumn), Me.dtBIL_008.RisPrimaImpIresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(Me(Me.dtBIL_008.RisPrimaImpIresColumn), value, Me.dtBIL_008.RisPrimaImpIresColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RisPrimaImpIres(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.RisPrimaImpIresColumn), Me.dtBIL_008.RisPrimaImpIresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property OnFiscIres() As Int64
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.OnFiscIresColumn), Me.dtBIL_008.OnFiscIresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(Me(Me.dtBIL_008.OnFiscIresColumn), value, Me.dtBIL_008.OnFiscIresColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property OnFiscIres(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.OnFiscIresColumn), Me.dtBIL_008.OnFiscIresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DiffAumIres() As Int64
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.DiffAumIresColumn), Me.dtBIL_008.DiffAumIresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(Me(Me.dtBIL_008.DiffAumIresColumn), value, Me.dtBIL_008.DiffAumIresColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DiffAumIres(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.DiffAumIresColumn), Me.dtBIL_008.DiffAumIresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DiffDimIres() As Int64
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.DiffDimIresColumn), Me.dtBIL_008.DiffDimIresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(Me(Me.dtBIL_008.DiffDimIresColumn), value, Me.dtBIL_008.DiffDimIresColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DiffDimIres(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.DiffDimIresColumn), Me.dtBIL_008.DiffDimIresColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This result is stored, not derived in this class from RisPrimaImpIres, OnFiscIres,
        ''' DiffAumIres or DiffDimIres. Updating those fields does not change it.
        ''' </summary>
        Public Property RisImpDiffIres() As Int64
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.RisImpDiffIresColumn), Me.dtBIL_008.RisImpDiffIresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(Me(Me.dtBIL_008.RisImpDiffIresColumn), value, Me.dtBIL_008.RisImpDiffIresColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RisImpDiffIres(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.RisImpDiffIresColumn), Me.dtBIL_008.RisImpDiffIresColumn.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class
