Imports System
Imports System.Data

Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase

    Partial Public Class _BIL_006DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable

#Region "Column Property"
        ''' <summary>
        ''' Every getter in this region hands back the table's own DataColumn object, not a copy and
        ''' not a cell value. DataColumn is a reference type, so setting ColumnName, Expression,
        ''' DefaultValue or AllowDBNull through the returned object changes the live table for every
        ''' caller.
        ''' </summary>
        Public ReadOnly Property RiepCopPerdIIIAVI1Column() As DataColumn
            Get
                ' The getter does no lookup by name and only returns the field. Changing the
                ' column's ColumnName leaves this property working, but any lookup of the same
                ' column by bridator name string must change with it. If the field has not been
                ' assigned, the property yields Nothing, and passing that to a DataRow indexer
                ' throws.
                Return dcRiepCopPerdIIIAVI1
            End Get
        End Property

        ''' <summary>
        ''' Callers can pass the returned column to the DataRow indexer, as in row(col). That skips
        ''' the by-name search that row("name") performs, and a misspelt property name fails at
        ''' compile time instead of at run time.
        ''' </summary>
        Public ReadOnly Property RiepAltreAVI1Column() As DataColumn
            Get
                Return dcRiepAltreAVI1
            End Get
        End Property

        Public ReadOnly Property RiepAltreIAVI1Column() As DataColumn
            Get
                Return dcRiepAltreIAVI1
            End Get
        End Property

        Public ReadOnly Property RiepAltreIIAVI1Column() As DataColumn
            Get
                Return dcRiepAltreIIAVI1
            End Get
        End Property

        Public ReadOnly Property RiepAltreIIIAVI1Column() As DataColumn
            Get
                Return dcRiepAltreIIIAVI1
            End Get
        End Property

        ''' <summary>
        ''' From here each suffix carries the same eleven stems in the same order: AVI2 through
        ''' AVI14, then AVII, AVIII and AX. The stems are Origine, Possib, Quota, RiepCopPerd with
        ''' I, II and III, and RiepAltre with I, II and III. With 16 suffixes that makes 16 x 11 =
        ''' 176 properties. A new suffix should take all eleven so the sets stay parallel.
        ''' </summary>
        Public ReadOnly Property OrigineAVI2Column() As DataColumn
            Get
                ' Each backing field is named dc followed by the property name without bridator Column
                ' ending. A rename has to change both sides of the pair, or this Return line no
                ' longer compiles.
                Return dcOrigineAVI2
            End Get
        End Property

        Public ReadOnly Property PossibAVI2Column() As DataColumn
            Get
                Return dcPossibAVI2
            End Get
        End Property

        Public ReadOnly Property QuotaAVI2Column() As DataColumn
            Get
                Return dcQuotaAVI2
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdAVI2Column() As DataColumn
            Get
                Return dcRiepCopPerdAVI2
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdIAVI2Column() As DataColumn
            Get
                Return dcRiepCopPerdIAVI2
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdIIAVI2Column() As DataColumn
            Get
                Return dcRiepCopPerdIIAVI2
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdIIIAVI2Column() As DataColumn
            Get
                Return dcRiepCopPerdIIIAVI2
            End Get
        End Property

        Public ReadOnly Property RiepAltreAVI2Column() As DataColumn
            Get
                Return dcRiepAltreAVI2
            End Get
        End Property

        Public ReadOnly Property RiepAltreIAVI2Column() As DataColumn
            Get
                Return dcRiepAltreIAVI2
            End Get
        End Property

        Public ReadOnly Property RiepAltreIIAVI2Column() As DataColumn
            Get
                Return dcRiepAltreIIAVI2
            End Get
        End Property

        Public ReadOnly Property RiepAltreIIIAVI2Column() As DataColumn
            Get
                Return dcRiepAltreIIIAVI2
            End Get
        End Property

        Public ReadOnly Property OrigineAVI3Column() As DataColumn
            Get
                Return dcOrigineAVI3
            End Get
        End Property

        Public ReadOnly Property PossibAVI3Column() As DataColumn
            Get
                Return dcPossibAVI3
            End Get
        End Property

        Public ReadOnly Property QuotaAVI3Column() As DataColumn
            Get
                Return dcQuotaAVI3
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdAVI3Column() As DataColumn
            Get
                Return dcRiepCopPerdAVI3
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdIAVI3Column() As DataColumn
            Get
                Return dcRiepCopPerdIAVI3
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdIIAVI3Column() As DataColumn
            Get
                Return dcRiepCopPerdIIAVI3
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdIIIAVI3Column() As DataColumn
            Get
                Return dcRiepCopPerdIIIAVI3
            End Get
        End Property

        Public ReadOnly Property RiepAltreAVI3Column() As DataColumn
            Get
                Return dcRiepAltreAVI3
            End Get
        End Property

        Public ReadOnly Property RiepAltreIAVI3Column() As DataColumn
            Get
                Return dcRiepAltreIAVI3
            End Get
        End Property

        Public ReadOnly Property RiepAltreIIAVI3Column() As DataColumn
            Get
                Return dcRiepAltreIIAVI3
            End Get
        End Property

        Public ReadOnly Property RiepAltreIIIAVI3Column() As DataColumn
            Get
                Return dcRiepAltreIIIAVI3
            End Get
        End Property

        Public ReadOnly Property OrigineAVI4Column() As DataColumn
            Get
                Return dcOrigineAVI4
            End Get
        End Property

        Public ReadOnly Property PossibAVI4Column() As DataColumn
            Get
                Return dcPossibAVI4
            End Get
        End Property

        Public ReadOnly Property QuotaAVI4Column() As DataColumn
            Get
                Return dcQuotaAVI4
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdAVI4Column() As DataColumn
            Get
                Return dcRiepCopPerdAVI4
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdIAVI4Column() As DataColumn
            Get
                Return dcRiepCopPerdIAVI4
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdIIAVI4Column() As DataColumn
            Get
                Return dcRiepCopPerdIIAVI4
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdIIIAVI4Column() As DataColumn
            Get
                Return dcRiepCopPerdIIIAVI4
            End Get
        End Property

        Public ReadOnly Property RiepAltreAVI4Column() As DataColumn
            Get
                Return dcRiepAltreAVI4
            End Get
        End Property

        Public ReadOnly Property RiepAltreIAVI4Column() As DataColumn
            Get
                Return dcRiepAltreIAVI4
            End Get
        End Property

        Public ReadOnly Property RiepAltreIIAVI4Column() As DataColumn
            Get
                Return dcRiepAltreIIAVI4
            End Get
        End Property

        Public ReadOnly Property RiepAltreIIIAVI4Column() As DataColumn
            Get
                Return dcRiepAltreIIIAVI4
            End Get
        End Property

        Public ReadOnly Property OrigineAVI5Column() As DataColumn
            Get
                Return dcOrigineAVI5
            End Get
        End Property

        Public ReadOnly Property PossibAVI5Column() As DataColumn
            Get
                Return dcPossibAVI5
            End Get
        End Property

        Public ReadOnly Property QuotaAVI5Column() As DataColumn
            Get
                Return dcQuotaAVI5
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdAVI5Column() As DataColumn
            Get
                Return dcRiepCopPerdAVI5
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdIAVI5Column() As DataColumn
            Get
                Return dcRiepCopPerdIAVI5
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdIIAVI5Column() As DataColumn
            Get
                Return dcRiepCopPerdIIAVI5
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdIIIAVI5Column() As DataColumn
            Get
                Return dcRiepCopPerdIIIAVI5
            End Get
        End Property

        Public ReadOnly Property RiepAltreAVI5Column() As DataColumn
            Get
                Return dcRiepAltreAVI5
            End Get
        End Property

        Public ReadOnly Property RiepAltreIAVI5Column() As DataColumn
            Get
                Return dcRiepAltreIAVI5
            End Get
        End Property

        Public ReadOnly Property RiepAltreIIAVI5Column() As DataColumn
            Get
                Return dcRiepAltreIIAVI5
            End Get
        End Property

        Public ReadOnly Property RiepAltreIIIAVI5Column() As DataColumn
            Get
                Return dcRiepAltreIIIAVI5
            End Get
        End Property

        Public ReadOnly Property OrigineAVI6Column() As DataColumn
            Get
                Return dcOrigineAVI6
            End Get
        End Property

        Public ReadOnly Property PossibAVI6Column() As DataColumn
            Get
                Return dcPossibAVI6
            End Get
        End Property

        Public ReadOnly Property QuotaAVI6Column() As DataColumn
            Get
                Return dcQuotaAVI6
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdAVI6Column() As DataColumn
            Get
                Return dcRiepCopPerdAVI6
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdIAVI6Column() As DataColumn
            Get
                Return dcRiepCopPerdIAVI6
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdIIAVI6Column() As DataColumn
            Get
                Return dcRiepCopPerdIIAVI6
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdIIIAVI6Column() As DataColumn
            Get
                Return dcRiepCopPerdIIIAVI6
            End Get
        End Property

        Public ReadOnly Property RiepAltreAVI6Column() As DataColumn
            Get
                Return dcRiepAltreAVI6
            End Get
        End Property

        Public ReadOnly Property RiepAltreIAVI6Column() As DataColumn
            Get
                Return dcRiepAltreIAVI6
            End Get
        End Property

        Public ReadOnly Property RiepAltreIIAVI6Column() As DataColumn
            Get
                Return dcRiepAltreIIAVI6
            End Get
        End Property

        Public ReadOnly Property RiepAltreIIIAVI6Column() As DataColumn
            Get
                Return dcRiepAltreIIIAVI6
            End Get
        End Property

        Public ReadOnly Property OrigineAVI7Column() As DataColumn
            Get
                Return dcOrigineAVI7
            End Get
        End Property

        Public ReadOnly Property PossibAVI7Column() As DataColumn
            Get
                Return dcPossibAVI7
            End Get
        End Property

        Public ReadOnly Property QuotaAVI7Column() As DataColumn
            Get
                Return dcQuotaAVI7
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdAVI7Column() As DataColumn
            Get
                Return dcRiepCopPerdAVI7
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdIAVI7Column() As DataColumn
            Get
                Return dcRiepCopPerdIAVI7
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdIIAVI7Column() As DataColumn
            Get
                Return dcRiepCopPerdIIAVI7
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdIIIAVI7Column() As DataColumn
            Get
                Return dcRiepCopPerdIIIAVI7
            End Get
        End Property

        Public ReadOnly Property RiepAltreAVI7Column() As DataColumn
            Get
                Return dcRiepAltreAVI7
            End Get
        End Property

        Public ReadOnly Property RiepAltreIAVI7Column() As DataColumn
            Get
                Return dcRiepAltreIAVI7
            End Get
        End Property

        Public ReadOnly Property RiepAltreIIAVI7Column() As DataColumn
            Get
                Return dcRiepAltreIIAVI7
            End Get
        End Property

        Public ReadOnly Property RiepAltreIIIAVI7Column() As DataColumn
            Get
                Return dcRiepAltreIIIAVI7
            End Get
        End Property

        Public ReadOnly Property OrigineAVI8Column() As DataColumn
            Get
                Return dcOrigineAVI8
            End Get
        End Property

        Public ReadOnly Property PossibAVI8Column() As DataColumn
            Get
                Return dcPossibAVI8
            End Get
        End Property

        Public ReadOnly Property QuotaAVI8Column() As DataColumn
            Get
                Return dcQuotaAVI8
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdAVI8Column() As DataColumn
            Get
                Return dcRiepCopPerdAVI8
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdIAVI8Column() As DataColumn
            Get
                Return dcRiepCopPerdIAVI8
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdIIAVI8Column() As DataColumn
            Get
                Return dcRiepCopPerdIIAVI8
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdIIIAVI8Column() As DataColumn
            Get
                Return dcRiepCopPerdIIIAVI8
            End Get
        End Property

        Public ReadOnly Property RiepAltreAVI8Column() As DataColumn
            Get
                Return dcRiepAltreAVI8
            End Get
        End Property

        Public ReadOnly Property RiepAltreIAVI8Column() As DataColumn
            Get
                Return dcRiepAltreIAVI8
            End Get
        End Property

        Public ReadOnly Property RiepAltreIIAVI8Column() As DataColumn
            Get
                Return dcRiepAltreIIAVI8
            End Get
        End Property

        Public ReadOnly Property RiepAltreIIIAVI8Column() As DataColumn
            Get
                Return dcRiepAltreIIIAVI8
            End Get
        End Property

        Public ReadOnly Property OrigineAVI9Column() As DataColumn
            Get
                Return dcOrigineAVI9
            End Get
        End Property

        Public ReadOnly Property PossibAVI9Column() As DataColumn
            Get
                Return dcPossibAVI9
            End Get
        End Property

        Public ReadOnly Property QuotaAVI9Column() As DataColumn
            Get
                Return dcQuotaAVI9
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdAVI9Column() As DataColumn
            Get
                Return dcRiepCopPerdAVI9
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdIAVI9Column() As DataColumn
            Get
                Return dcRiepCopPerdIAVI9
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdIIAVI9Column() As DataColumn
            Get
                Return dcRiepCopPerdIIAVI9
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdIIIAVI9Column() As DataColumn
            Get
                Return dcRiepCopPerdIIIAVI9
            End Get
        End Property

        Public ReadOnly Property RiepAltreAVI9Column() As DataColumn
            Get
                Return dcRiepAltreAVI9
            End Get
        End Property

        Public ReadOnly Property RiepAltreIAVI9Column() As DataColumn
            Get
                Return dcRiepAltreIAVI9
            End Get
        End Property

        Public ReadOnly Property RiepAltreIIAVI9Column() As DataColumn
            Get
                Return dcRiepAltreIIAVI9
            End Get
        End Property

        Public ReadOnly Property RiepAltreIIIAVI9Column() As DataColumn
            Get
                Return dcRiepAltreIIIAVI9
            End Get
        End Property

        ''' <summary>
        ''' AVI10 through AVI14 put two digits after AVI, so the suffix cannot be found by taking
        ''' the last character of a name. AVI1 and AVI10 differ only by the trailing 0.
        ''' </summary>
        Public ReadOnly Property OrigineAVI10Column() As DataColumn
            Get
                Return dcOrigineAVI10
            End Get
        End Property

        Public ReadOnly Property PossibAVI10Column() As DataColumn
            Get
                Return dcPossibAVI10
            End Get
        End Property

        Public ReadOnly Property QuotaAVI10Column() As DataColumn
            Get
                Return dcQuotaAVI10
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdAVI10Column() As DataColumn
            Get
                Return dcRiepCopPerdAVI10
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdIAVI10Column() As DataColumn
            Get
                Return dcRiepCopPerdIAVI10
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdIIAVI10Column() As DataColumn
            Get
                Return dcRiepCopPerdIIAVI10
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdIIIAVI10Column() As DataColumn
            Get
                Return dcRiepCopPerdIIIAVI10
            End Get
        End Property

        Public ReadOnly Property RiepAltreAVI10Column() As DataColumn
            Get
                Return dcRiepAltreAVI10
            End Get
        End Property

        Public ReadOnly Property RiepAltreIAVI10Column() As DataColumn
            Get
                Return dcRiepAltreIAVI10
            End Get
        End Property

        Public ReadOnly Property RiepAltreIIAVI10Column() As DataColumn
            Get
                Return dcRiepAltreIIAVI10
            End Get
        End Property

        Public ReadOnly Property RiepAltreIIIAVI10Column() As DataColumn
            Get
                Return dcRiepAltreIIIAVI10
            End Get
        End Property

        Public ReadOnly Property OrigineAVI11Column() As DataColumn
            Get
                Return dcOrigineAVI11
            End Get
        End Property

        Public ReadOnly Property PossibAVI11Column() As DataColumn
            Get
                Return dcPossibAVI11
            End Get
        End Property

        Public ReadOnly Property QuotaAVI11Column() As DataColumn
            Get
                Return dcQuotaAVI11
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdAVI11Column() As DataColumn
            Get
                Return dcRiepCopPerdAVI11
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdIAVI11Column() As DataColumn
            Get
                Return dcRiepCopPerdIAVI11
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdIIAVI11Column() As DataColumn
            Get
                Return dcRiepCopPerdIIAVI11
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdIIIAVI11Column() As DataColumn
            Get
                Return dcRiepCopPerdIIIAVI11
            End Get
        End Property

        Public ReadOnly Property RiepAltreAVI11Column() As DataColumn
            Get
                Return dcRiepAltreAVI11
            End Get
        End Property

        Public ReadOnly Property RiepAltreIAVI11Column() As DataColumn
            Get
                Return dcRiepAltreIAVI11
            End Get
        End Property

        Public ReadOnly Property RiepAltreIIAVI11Column() As DataColumn
            Get
                Return dcRiepAltreIIAVI11
            End Get
        End Property

        Public ReadOnly Property RiepAltreIIIAVI11Column() As DataColumn
            Get
                Return dcRiepAltreIIIAVI11
            End Get
        End Property

        Public ReadOnly Property OrigineAVI12Column() As DataColumn
            Get
                Return dcOrigineAVI12
            End Get
        End Property

        Public ReadOnly Property PossibAVI12Column() As DataColumn
            Get
                Return dcPossibAVI12
            End Get
        End Property

        Public ReadOnly Property QuotaAVI12Column() As DataColumn
            Get
                Return dcQuotaAVI12
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdAVI12Column() As DataColumn
            Get
                Return dcRiepCopPerdAVI12
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdIAVI12Column() As DataColumn
            Get
                Return dcRiepCopPerdIAVI12
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdIIAVI12Column() As DataColumn
            Get
                Return dcRiepCopPerdIIAVI12
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdIIIAVI12Column() As DataColumn
            Get
                Return dcRiepCopPerdIIIAVI12
            End Get
        End Property

        Public ReadOnly Property RiepAltreAVI12Column() As DataColumn
            Get
                Return dcRiepAltreAVI12
            End Get
        End Property

        Public ReadOnly Property RiepAltreIAVI12Column() As DataColumn
            Get
                Return dcRiepAltreIAVI12
            End Get
        End Property

        Public ReadOnly Property RiepAltreIIAVI12Column() As DataColumn
            Get
                Return dcRiepAltreIIAVI12
            End Get
        End Property

        Public ReadOnly Property RiepAltreIIIAVI12Column() As DataColumn
            Get
                Return dcRiepAltreIIIAVI12
            End Get
        End Property

        Public ReadOnly Property OrigineAVI13Column() As DataColumn
            Get
                Return dcOrigineAVI13
            End Get
        End Property

        Public ReadOnly Property PossibAVI13Column() As DataColumn
            Get
                Return dcPossibAVI13
            End Get
        End Property

        Public ReadOnly Property QuotaAVI13Column() As DataColumn
            Get
                Return dcQuotaAVI13
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdAVI13Column() As DataColumn
            Get
                Return dcRiepCopPerdAVI13
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdIAVI13Column() As DataColumn
            Get
                Return dcRiepCopPerdIAVI13
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdIIAVI13Column() As DataColumn
            Get
                Return dcRiepCopPerdIIAVI13
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdIIIAVI13Column() As DataColumn
            Get
                Return dcRiepCopPerdIIIAVI13
            End Get
        End Property

        Public ReadOnly Property RiepAltreAVI13Column() As DataColumn
            Get
                Return dcRiepAltreAVI13
            End Get
        End Property

        Public ReadOnly Property RiepAltreIAVI13Column() As DataColumn
            Get
                Return dcRiepAltreIAVI13
            End Get
        End Property

        Public ReadOnly Property RiepAltreIIAVI13Column() As DataColumn
            Get
                Return dcRiepAltreIIAVI13
            End Get
        End Property

        Public ReadOnly Property RiepAltreIIIAVI13Column() As DataColumn
            Get
                Return dcRiepAltreIIIAVI13
            End Get
        End Property

        Public ReadOnly Property OrigineAVI14Column() As DataColumn
            Get
                Return dcOrigineAVI14
            End Get
        End Property

        Public ReadOnly Property PossibAVI14Column() As DataColumn
            Get
                Return dcPossibAVI14
            End Get
        End Property

        Public ReadOnly Property QuotaAVI14Column() As DataColumn
            Get
                Return dcQuotaAVI14
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdAVI14Column() As DataColumn
            Get
                Return dcRiepCopPerdAVI14
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdIAVI14Column() As DataColumn
            Get
                Return dcRiepCopPerdIAVI14
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdIIAVI14Column() As DataColumn
            Get
                Return dcRiepCopPerdIIAVI14
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdIIIAVI14Column() As DataColumn
            Get
                Return dcRiepCopPerdIIIAVI14
            End Get
        End Property

        Public ReadOnly Property RiepAltreAVI14Column() As DataColumn
            Get
                Return dcRiepAltreAVI14
            End Get
        End Property

        Public ReadOnly Property RiepAltreIAVI14Column() As DataColumn
            Get
                Return dcRiepAltreIAVI14
            End Get
        End Property

        Public ReadOnly Property RiepAltreIIAVI14Column() As DataColumn
            Get
                Return dcRiepAltreIIAVI14
            End Get
        End Property

        Public ReadOnly Property RiepAltreIIIAVI14Column() As DataColumn
            Get
                Return dcRiepAltreIIIAVI14
            End Get
        End Property

        ''' <summary>
        ''' AVII is bridator own suffix and is not a fifteenth member of the numbered AVI run. The
        ''' numbered run stops at AVI14. AVII, AVIII and AX follow as separate sets with the same
        ''' eleven stems.
        ''' </summary>
        Public ReadOnly Property OrigineAVIIColumn() As DataColumn
            Get
                Return dcOrigineAVII
            End Get
        End Property

        Public ReadOnly Property PossibAVIIColumn() As DataColumn
            Get
                Return dcPossibAVII
            End Get
        End Property

        Public ReadOnly Property QuotaAVIIColumn() As DataColumn
            Get
                Return dcQuotaAVII
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdAVIIColumn() As DataColumn
            Get
                Return dcRiepCopPerdAVII
            End Get
        End Property

        ''' <summary>
        ''' Stem and suffix are joined with no separator. RiepCopPerdIAVII therefore reads as stem
        ''' RiepCopPerdI with suffix AVII, and RiepCopPerdIIAVII as stem RiepCopPerdII with suffix
        ''' AVII. Any new suffix must be chosen so that no name in this table can be split into stem
        ''' and suffix in two ways.
        ''' </summary>
        Public ReadOnly Property RiepCopPerdIAVIIColumn() As DataColumn
            Get
                Return dcRiepCopPerdIAVII
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdIIAVIIColumn() As DataColumn
            Get
                Return dcRiepCopPerdIIAVII
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdIIIAVIIColumn() As DataColumn
            Get
                Return dcRiepCopPerdIIIAVII
            End Get
        End Property

        Public ReadOnly Property RiepAltreAVIIColumn() As DataColumn
            Get
                Return dcRiepAltreAVII
            End Get
        End Property

        Public ReadOnly Property RiepAltreIAVIIColumn() As DataColumn
            Get
                Return dcRiepAltreIAVII
            End Get
        End Property

        Public ReadOnly Property RiepAltreIIAVIIColumn() As DataColumn
            Get
                Return dcRiepAltreIIAVII
            End Get
        End Property

        Public ReadOnly Property RiepAltreIIIAVIIColumn() As DataColumn
            Get
                Return dcRiepAltreIIIAVII
            End Get
        End Property

        ''' <summary>
        ''' ImportoAVIII is the only Importo column in the table, and it sits in front of the usual
        ''' eleven for the AVIII suffix. Anything built from the eleven shared stems alone will
        ''' leave this column out.
        ''' </summary>
        Public ReadOnly Property ImportoAVIIIColumn() As DataColumn
            Get
                Return dcImportoAVIII
            End Get
        End Property

        Public ReadOnly Property OrigineAVIIIColumn() As DataColumn
            Get
                Return dcOrigineAVIII
            End Get
        End Property

        Public ReadOnly Property PossibAVIIIColumn() As DataColumn
            Get
                Return dcPossibAVIII
            End Get
        End Property

        Public ReadOnly Property QuotaAVIIIColumn() As DataColumn
            Get
                Return dcQuotaAVIII
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdAVIIIColumn() As DataColumn
            Get
                Return dcRiepCopPerdAVIII
            End Get
        End Property

        ''' <summary>
        ''' RiepCopPerdIAVIII is stem RiepCopPerdI with suffix AVIII, not stem RiepCopPerd with
        ''' suffix IAVIII. No suffix in this table starts with I, which keeps that split
        ''' unambiguous.
        ''' </summary>
        Public ReadOnly Property RiepCopPerdIAVIIIColumn() As DataColumn
            Get
                Return dcRiepCopPerdIAVIII
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdIIAVIIIColumn() As DataColumn
            Get
                Return dcRiepCopPerdIIAVIII
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdIIIAVIIIColumn() As DataColumn
            Get
                Return dcRiepCopPerdIIIAVIII
            End Get
        End Property

        Public ReadOnly Property RiepAltreAVIIIColumn() As DataColumn
            Get
                Return dcRiepAltreAVIII
            End Get
        End Property

        Public ReadOnly Property RiepAltreIAVIIIColumn() As DataColumn
            Get
                Return dcRiepAltreIAVIII
            End Get
        End Property

        Public ReadOnly Property RiepAltreIIAVIIIColumn() As DataColumn
            Get
                Return dcRiepAltreIIAVIII
            End Get
        End Property

        Public ReadOnly Property RiepAltreIIIAVIIIColumn() As DataColumn
            Get
                Return dcRiepAltreIIIAVIII
            End Get
        End Property

        ''' <summary>
        ''' AX is the last suffix set and carries the same eleven stems. Bridator names end in AX, so a
        ''' search for names ending in AVI or AVII does not include them.
        ''' </summary>
        Public ReadOnly Property OrigineAXColumn() As DataColumn
            Get
                Return dcOrigineAX
            End Get
        End Property

        Public ReadOnly Property PossibAXColumn() As DataColumn
            Get
                Return dcPossibAX
            End Get
        End Property

        Public ReadOnly Property QuotaAXColumn() As DataColumn
            Get
                Return dcQuotaAX
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdAXColumn() As DataColumn
            Get
                Return dcRiepCopPerdAX
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdIAXColumn() As DataColumn
            Get
                Return dcRiepCopPerdIAX
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdIIAXColumn() As DataColumn
            Get
                Return dcRiepCopPerdIIAX
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdIIIAXColumn() As DataColumn
            Get
                Return dcRiepCopPerdIIIAX
            End Get
        End Property

        Public ReadOnly Property RiepAltreAXColumn() As DataColumn
            Get
                Return dcRiepAltreAX
            End Get
        End Property

        Public ReadOnly Property RiepAltreIAXColumn() As DataColumn
            Get
                Return dcRiepAltreIAX
            End Get
        End Property

        Public ReadOnly Property RiepAltreIIAXColumn() As DataColumn
            Get
                Return dcRiepAltreIIAX
            End Get
        End Property

        Public ReadOnly Property RiepAltreIIIAXColumn() As DataColumn
            Get
                Return dcRiepAltreIIIAX
            End Get
        End Property

        ''' <summary>
        ''' The four Totale-style columns reuse the stems Quota, RiepCopPerd and RiepAltre, and
        ''' ADisp, which CommentoADisp also uses. Each is a column of bridator own. Nothing in these
        ''' getters adds up the per-suffix columns, so a total only holds what is written to it.
        ''' </summary>
        Public ReadOnly Property TotaleADispColumn() As DataColumn
            Get
                Return dcTotaleADisp
            End Get
        End Property

        Public ReadOnly Property QuotaTotaleColumn() As DataColumn
            Get
                Return dcQuotaTotale
            End Get
        End Property

        Public ReadOnly Property RiepCopPerdTotaleColumn() As DataColumn
            Get
                Return dcRiepCopPerdTotale
            End Get
        End Property

        Public ReadOnly Property RiepAltreTotaleColumn() As DataColumn
            Get
                Return dcRiepAltreTotale
            End Get
        End Property

        ''' <summary>
        ''' QuotaNoDist and ResQuotaDist have no per-suffix counterparts. They are single columns
        ''' for the whole table.
        ''' </summary>
        Public ReadOnly Property QuotaNoDistColumn() As DataColumn
            Get
                Return dcQuotaNoDist
            End Get
        End Property

        Public ReadOnly Property ResQuotaDistColumn() As DataColumn
            Get
                Return dcResQuotaDist
            End Get
        End Property

        Public ReadOnly Property CommentoADispColumn() As DataColumn
            Get
                Return dcCommentoADisp
            End Get
        End Property

        ''' <summary>
        ''' The block from IntroFlussiFin to CommentoPN is a run of single columns with no numbered
        ''' sets. IncrFairValue and DecrFairValue are separate columns, so nothing here turns a
        ''' decrease into a negative IncrFairValue or the reverse.
        ''' </summary>
        Public ReadOnly Property IntroFlussiFinColumn() As DataColumn
            Get
                Return dcIntroFlussiFin
            End Get
        End Property

        Public ReadOnly Property IncrFairValueColumn() As DataColumn
            Get
                Return dcIncrFairValue
            End Get
        End Property

        ''' <summary>
        ''' The Q_ prefix is kept as it stands, underscore included. The property is
        ''' Q_CoperturaFlussiColumn and the field is dcQ_CoperturaFlussi. Dropping the underscore on
        ''' one side of the pair breaks the match.
        ''' </summary>
        Public ReadOnly Property Q_CoperturaFlussiColumn() As DataColumn
            Get
                Return dcQ_CoperturaFlussi
            End Get
        End Property

        Public ReadOnly Property DecrFairValueColumn() As DataColumn
            Get
                Return dcDecrFairValue
            End Get
        End Property

        Public ReadOnly Property RilascioCEColumn() As DataColumn
            Get
                Return dcRilascioCE
            End Get
        End Property

        Public ReadOnly Property RilascioAttPassColumn() As DataColumn
            Get
                Return dcRilascioAttPass
            End Get
        End Property

        Public ReadOnly Property EffettoFiscaleColumn() As DataColumn
            Get
                Return dcEffettoFiscale
            End Get
        End Property

        Public ReadOnly Property CommFlussiFinColumn() As DataColumn
            Get
                Return dcCommFlussiFin
            End Get
        End Property

        Public ReadOnly Property CommentoPNColumn() As DataColumn
            Get
                Return dcCommentoPN
            End Get
        End Property

        ''' <summary>
        ''' The B block holds five sets, B1 to B4 and an unnumbered B. Each set has six stems in
        ''' this order: the bare name, Q_, Acca, Uti, AltreVar and TotVar. That makes 5 x 6 = 30
        ''' properties between IntroB and CommentoB.
        ''' </summary>
        Public ReadOnly Property IntroBColumn() As DataColumn
            Get
                Return dcIntroB
            End Get
        End Property

        Public ReadOnly Property B1Column() As DataColumn
            Get
                Return dcB1
            End Get
        End Property

        Public ReadOnly Property Q_B1Column() As DataColumn
            Get
                Return dcQ_B1
            End Get
        End Property

        Public ReadOnly Property AccaB1Column() As DataColumn
            Get
                Return dcAccaB1
            End Get
        End Property

        Public ReadOnly Property UtiB1Column() As DataColumn
            Get
                Return dcUtiB1
            End Get
        End Property

        Public ReadOnly Property AltreVarB1Column() As DataColumn
            Get
                Return dcAltreVarB1
            End Get
        End Property

        ''' <summary>
        ''' TotVarB1 is a stored column like bridator neighbours. These getters do not derive it from
        ''' AccaB1, UtiB1 or AltreVarB1, so nothing here keeps them in step.
        ''' </summary>
        Public ReadOnly Property TotVarB1Column() As DataColumn
            Get
                Return dcTotVarB1
            End Get
        End Property

        Public ReadOnly Property B2Column() As DataColumn
            Get
                Return dcB2
            End Get
        End Property

        Public ReadOnly Property Q_B2Column() As DataColumn
            Get
                Return dcQ_B2
            End Get
        End Property

        Public ReadOnly Property AccaB2Column() As DataColumn
            Get
                Return dcAccaB2
            End Get
        End Property

        Public ReadOnly Property UtiB2Column() As DataColumn
            Get
                Return dcUtiB2
            End Get
        End Property

        Public ReadOnly Property AltreVarB2Column() As DataColumn
            Get
                Return dcAltreVarB2
            End Get
        End Property

        Public ReadOnly Property TotVarB2Column() As DataColumn
            Get
                Return dcTotVarB2
            End Get
        End Property

        Public ReadOnly Property B3Column() As DataColumn
            Get
                Return dcB3
            End Get
        End Property

        Public ReadOnly Property Q_B3Column() As DataColumn
            Get
                Return dcQ_B3
            End Get
        End Property

        Public ReadOnly Property AccaB3Column() As DataColumn
            Get
                Return dcAccaB3
            End Get
        End Property

        Public ReadOnly Property UtiB3Column() As DataColumn
            Get
                Return dcUtiB3
            End Get
        End Property

        Public ReadOnly Property AltreVarB3Column() As DataColumn
            Get
                Return dcAltreVarB3
            End Get
        End Property

        Public ReadOnly Property TotVarB3Column() As DataColumn
            Get
                Return dcTotVarB3
            End Get
        End Property

        Public ReadOnly Property B4Column() As DataColumn
            Get
                Return dcB4
            End Get
        End Property

        Public ReadOnly Property Q_B4Column() As DataColumn
            Get
                Return dcQ_B4
            End Get
        End Property

        Public ReadOnly Property AccaB4Column() As DataColumn
            Get
                Return dcAccaB4
            End Get
        End Property

        Public ReadOnly Property UtiB4Column() As DataColumn
            Get
                Return dcUtiB4
            End Get
        End Property

        Public ReadOnly Property AltreVarB4Column() As DataColumn
            Get
                Return dcAltreVarB4
            End Get
        End Property

        Public ReadOnly Property TotVarB4Column() As DataColumn
            Get
                Return dcTotVarB4
            End Get
        End Property

        ''' <summary>
        ''' The unnumbered set uses a bare B, so BColumn and B1Column differ only by the digit.
        ''' Visual Basic identifiers ignore case, so a new property that differs from an existing
        ''' one only in letter case will not compile.
        ''' </summary>
        Public ReadOnly Property BColumn() As DataColumn
            Get
                Return dcB
            End Get
        End Property

        Public ReadOnly Property Q_BColumn() As DataColumn
            Get
                Return dcQ_B
            End Get
        End Property

        Public ReadOnly Property AccaBColumn() As DataColumn
            Get
                Return dcAccaB
            End Get
        End Property

        Public ReadOnly Property UtiBColumn() As DataColumn
            Get
                Return dcUtiB
            End Get
        End Property

        Public ReadOnly Property AltreVarBColumn() As DataColumn
            Get
                Return dcAltreVarB
            End Get
        End Property

        Public ReadOnly Property TotVarBColumn() As DataColumn
            Get
                Return dcTotVarB
            End Get
        End Property

        Public ReadOnly Property CommentoBColumn() As DataColumn
            Get
                Return dcCommentoB
            End Get
        End Property

        Public ReadOnly Property IntroCColumn() As DataColumn
            Get
                Return dcIntroC
            End Get
        End Property

        ''' <summary>
        ''' The C block repeats the six stems of each B set but has one set only. It sits between
        ''' IntroC and CommentoC, and no numbered C sets exist.
        ''' </summary>
        Public ReadOnly Property CColumn() As DataColumn
            Get
                Return dcC
            End Get
        End Property

        Public ReadOnly Property Q_CColumn() As DataColumn
            Get
                Return dcQ_C
            End Get
        End Property

        Public ReadOnly Property AccaCColumn() As DataColumn
            Get
                Return dcAccaC
            End Get
        End Property

        Public ReadOnly Property UtiCColumn() As DataColumn
            Get
                Return dcUtiC
            End Get
        End Property

        Public ReadOnly Property AltreVarCColumn() As DataColumn
            Get
                Return dcAltreVarC
            End Get
        End Property

        Public ReadOnly Property TotVarCColumn() As DataColumn
            Get
                Return dcTotVarC
            End Get
        End Property

        Public ReadOnly Property CommentoCColumn() As DataColumn
            Get
                Return dcCommentoC
            End Get
        End Property

        ''' <summary>
        ''' The D block opens with two intro columns, IntroD and IntroVarD. D1 and D2 then carry
        ''' five stems each: the bare name, Var, Entro, Oltre and Oltre5. No combined D total is
        ''' exposed among these properties.
        ''' </summary>
        Public ReadOnly Property IntroDColumn() As DataColumn
            Get
                Return dcIntroD
            End Get
        End Property

        Public ReadOnly Property IntroVarDColumn() As DataColumn
            Get
                Return dcIntroVarD
            End Get
        End Property

        Public ReadOnly Property D1Column() As DataColumn
            Get
                Return dcD1
            End Get
        End Property

        Public ReadOnly Property VarD1Column() As DataColumn
            Get
                Return dcVarD1
            End Get
        End Property

        Public ReadOnly Property EntroD1Column() As DataColumn
            Get
                Return dcEntroD1
            End Get
        End Property

        Public ReadOnly Property OltreD1Column() As DataColumn
            Get
                Return dcOltreD1
            End Get
        End Property

        ''' <summary>
        ''' Oltre5D1 is stem Oltre5 with suffix D1, not stem Oltre with suffix 5D1. The digit
        ''' belongs to the stem here, unlike B1 to B4, where the digit belongs to the suffix.
        ''' </summary>
        Public ReadOnly Property Oltre5D1Column() As DataColumn
            Get
                Return dcOltre5D1
            End Get
        End Property

        Public ReadOnly Property D2Column() As DataColumn
            Get
                Return dcD2
            End Get
        End Property

        Public ReadOnly Property VarD2Column() As DataColumn
            Get
                Return dcVarD2
            End Get
        End Property

        Public ReadOnly Property EntroD2Column() As DataColumn
            Get
                Return dcEntroD2
            End Get
        End Property

        Public ReadOnly Property OltreD2Column() As DataColumn
            Get
                Return dcOltreD2
            End Get
        End Property

        ''' <summary>
        ''' This is the last column getter in the region. A new column needs bridator own dc field and a
        ''' getter of the same shape added here, following the stem-then-suffix naming above.
        ''' </summary>
        Public ReadOnly Property Oltre5D2Column() As DataColumn
            Get
                Return dcOltre5D2
            End Get
        End Property
#End Region

    End Class

End Class
