Option Strict Off
Option Explicit On

Imports System


Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_088DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable
        
        ''' <summary>
        ''' Each accessor in this class hands back the column object held in bridator backing field. It
        ''' does no lookup by column name and no null check, so it yields Nothing if that field was
        ''' never assigned. The result is the table's own DataColumn instance, not a copy. Setting
        ''' AllowDBNull, DefaultValue, Expression, MaxLength or ReadOnly on it changes the column
        ''' for every caller that shares the table.
        ''' </summary>
        Public ReadOnly Property RichC_N21Column() As System.Data.DataColumn
            Get
                ' Reading the field avoids a string lookup through Columns, so renaming the
                ' column's ColumnName does not break callers of this property. A lookup by name
                ' would fail only when it runs.
                Return Me.dcRichC_N21
            End Get
        End Property
        
        Public ReadOnly Property RichC_N22Column() As System.Data.DataColumn
            Get
                Return Me.dcRichC_N22
            End Get
        End Property
        
        Public ReadOnly Property RichC_N23Column() As System.Data.DataColumn
            Get
                Return Me.dcRichC_N23
            End Get
        End Property
        
        Public ReadOnly Property RichC_N25Column() As System.Data.DataColumn
            Get
                Return Me.dcRichC_N25
            End Get
        End Property
        
        Public ReadOnly Property RichC_N26Column() As System.Data.DataColumn
            Get
                Return Me.dcRichC_N26
            End Get
        End Property
        
        Public ReadOnly Property RichC_N27Column() As System.Data.DataColumn
            Get
                Return Me.dcRichC_N27
            End Get
        End Property
        
        ''' <summary>
        ''' RichC_N90 sits between N27 and N28, and CompC_ and ErroC_ repeat that order. The order
        ''' in which properties are declared has no bearing on column ordinals, which follow the
        ''' order columns were added to the Columns collection. Use the Ordinal of the returned
        ''' column rather than bridator place in this list.
        ''' </summary>
        Public ReadOnly Property RichC_N90Column() As System.Data.DataColumn
            Get
                Return Me.dcRichC_N90
            End Get
        End Property
        
        Public ReadOnly Property RichC_N28Column() As System.Data.DataColumn
            Get
                Return Me.dcRichC_N28
            End Get
        End Property
        
        Public ReadOnly Property RichC_N30Column() As System.Data.DataColumn
            Get
                Return Me.dcRichC_N30
            End Get
        End Property
        
        Public ReadOnly Property RichC_N31Column() As System.Data.DataColumn
            Get
                Return Me.dcRichC_N31
            End Get
        End Property
        
        Public ReadOnly Property RichC_N32Column() As System.Data.DataColumn
            Get
                Return Me.dcRichC_N32
            End Get
        End Property
        
        Public ReadOnly Property RichC_N37Column() As System.Data.DataColumn
            Get
                Return Me.dcRichC_N37
            End Get
        End Property
        
        Public ReadOnly Property RichC_N38Column() As System.Data.DataColumn
            Get
                Return Me.dcRichC_N38
            End Get
        End Property
        
        Public ReadOnly Property RichC_N39Column() As System.Data.DataColumn
            Get
                Return Me.dcRichC_N39
            End Get
        End Property
        
        Public ReadOnly Property RichC_N40Column() As System.Data.DataColumn
            Get
                Return Me.dcRichC_N40
            End Get
        End Property
        
        Public ReadOnly Property RichC_N41Column() As System.Data.DataColumn
            Get
                Return Me.dcRichC_N41
            End Get
        End Property
        
        Public ReadOnly Property RichC_N45Column() As System.Data.DataColumn
            Get
                Return Me.dcRichC_N45
            End Get
        End Property
        
        Public ReadOnly Property RichC_N46Column() As System.Data.DataColumn
            Get
                Return Me.dcRichC_N46
            End Get
        End Property
        
        Public ReadOnly Property RichC_N47Column() As System.Data.DataColumn
            Get
                Return Me.dcRichC_N47
            End Get
        End Property
        
        Public ReadOnly Property RichC_N50Column() As System.Data.DataColumn
            Get
                Return Me.dcRichC_N50
            End Get
        End Property
        
        Public ReadOnly Property RichC_N51Column() As System.Data.DataColumn
            Get
                Return Me.dcRichC_N51
            End Get
        End Property
        
        Public ReadOnly Property RichC_N52Column() As System.Data.DataColumn
            Get
                Return Me.dcRichC_N52
            End Get
        End Property
        
        Public ReadOnly Property RichC_N53Column() As System.Data.DataColumn
            Get
                Return Me.dcRichC_N53
            End Get
        End Property
        
        Public ReadOnly Property RichC_N54Column() As System.Data.DataColumn
            Get
                Return Me.dcRichC_N54
            End Get
        End Property
        
        Public ReadOnly Property RichC_N61Column() As System.Data.DataColumn
            Get
                Return Me.dcRichC_N61
            End Get
        End Property
        
        Public ReadOnly Property RichC_N62Column() As System.Data.DataColumn
            Get
                Return Me.dcRichC_N62
            End Get
        End Property
        
        Public ReadOnly Property RichC_N63Column() As System.Data.DataColumn
            Get
                Return Me.dcRichC_N63
            End Get
        End Property
        
        Public ReadOnly Property RichC_N73Column() As System.Data.DataColumn
            Get
                Return Me.dcRichC_N73
            End Get
        End Property
        
        ''' <summary>
        ''' N84 is declared between N73 and N74 here and in the CompC_ and ErroC_ runs. Code that
        ''' walks suffixes in numeric order must not rely on this listing to supply that order.
        ''' </summary>
        Public ReadOnly Property RichC_N84Column() As System.Data.DataColumn
            Get
                Return Me.dcRichC_N84
            End Get
        End Property
        
        Public ReadOnly Property RichC_N74Column() As System.Data.DataColumn
            Get
                Return Me.dcRichC_N74
            End Get
        End Property
        
        Public ReadOnly Property RichC_N75Column() As System.Data.DataColumn
            Get
                Return Me.dcRichC_N75
            End Get
        End Property
        
        Public ReadOnly Property RichC_N68Column() As System.Data.DataColumn
            Get
                Return Me.dcRichC_N68
            End Get
        End Property
        
        Public ReadOnly Property RichC_N81Column() As System.Data.DataColumn
            Get
                Return Me.dcRichC_N81
            End Get
        End Property
        
        Public ReadOnly Property RichC_N82Column() As System.Data.DataColumn
            Get
                Return Me.dcRichC_N82
            End Get
        End Property
        
        Public ReadOnly Property RichC_N87Column() As System.Data.DataColumn
            Get
                Return Me.dcRichC_N87
            End Get
        End Property
        
        Public ReadOnly Property RichC_N88Column() As System.Data.DataColumn
            Get
                Return Me.dcRichC_N88
            End Get
        End Property
        
        Public ReadOnly Property RichC_N89Column() As System.Data.DataColumn
            Get
                Return Me.dcRichC_N89
            End Get
        End Property
        
        Public ReadOnly Property RichC_N91Column() As System.Data.DataColumn
            Get
                Return Me.dcRichC_N91
            End Get
        End Property
        
        ''' <summary>
        ''' N59 and N60 come after N91 in all three runs. This is another place where list order and
        ''' number order differ.
        ''' </summary>
        Public ReadOnly Property RichC_N59Column() As System.Data.DataColumn
            Get
                Return Me.dcRichC_N59
            End Get
        End Property
        
        Public ReadOnly Property RichC_N60Column() As System.Data.DataColumn
            Get
                Return Me.dcRichC_N60
            End Get
        End Property
        
        ''' <summary>
        ''' The CompC_ run has 57 accessors, against 40 in the RichC_ run above. The 17 extra
        ''' entries are N01 to N13, N16, N18, N85 and N20, and they come before the suffixes the two
        ''' runs share. Pair a CompC_ column with bridator RichC_ or ErroC_ counterpart by suffix, never
        ''' by position in either run.
        ''' </summary>
        Public ReadOnly Property CompC_N01Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_N01
            End Get
        End Property
        
        Public ReadOnly Property CompC_N02Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_N02
            End Get
        End Property
        
        Public ReadOnly Property CompC_N03Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_N03
            End Get
        End Property
        
        Public ReadOnly Property CompC_N04Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_N04
            End Get
        End Property
        
        ''' <summary>
        ''' N06 is declared before N05 here and in the ErroC_ run. The swap affects only reading
        ''' order, not ordinals.
        ''' </summary>
        Public ReadOnly Property CompC_N06Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_N06
            End Get
        End Property
        
        Public ReadOnly Property CompC_N05Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_N05
            End Get
        End Property
        
        Public ReadOnly Property CompC_N07Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_N07
            End Get
        End Property
        
        Public ReadOnly Property CompC_N08Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_N08
            End Get
        End Property
        
        Public ReadOnly Property CompC_N09Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_N09
            End Get
        End Property
        
        Public ReadOnly Property CompC_N10Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_N10
            End Get
        End Property
        
        Public ReadOnly Property CompC_N11Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_N11
            End Get
        End Property
        
        Public ReadOnly Property CompC_N12Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_N12
            End Get
        End Property
        
        Public ReadOnly Property CompC_N13Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_N13
            End Get
        End Property
        
        Public ReadOnly Property CompC_N16Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_N16
            End Get
        End Property
        
        Public ReadOnly Property CompC_N18Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_N18
            End Get
        End Property
        
        ''' <summary>
        ''' N85 sits between N18 and N20, out of numeric sequence. This matches bridator place in the
        ''' ErroC_ run.
        ''' </summary>
        Public ReadOnly Property CompC_N85Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_N85
            End Get
        End Property
        
        Public ReadOnly Property CompC_N20Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_N20
            End Get
        End Property
        
        Public ReadOnly Property CompC_N21Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_N21
            End Get
        End Property
        
        Public ReadOnly Property CompC_N22Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_N22
            End Get
        End Property
        
        Public ReadOnly Property CompC_N23Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_N23
            End Get
        End Property
        
        Public ReadOnly Property CompC_N25Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_N25
            End Get
        End Property
        
        Public ReadOnly Property CompC_N26Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_N26
            End Get
        End Property
        
        Public ReadOnly Property CompC_N27Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_N27
            End Get
        End Property
        
        Public ReadOnly Property CompC_N90Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_N90
            End Get
        End Property
        
        Public ReadOnly Property CompC_N28Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_N28
            End Get
        End Property
        
        Public ReadOnly Property CompC_N30Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_N30
            End Get
        End Property
        
        Public ReadOnly Property CompC_N31Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_N31
            End Get
        End Property
        
        Public ReadOnly Property CompC_N32Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_N32
            End Get
        End Property
        
        Public ReadOnly Property CompC_N37Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_N37
            End Get
        End Property
        
        Public ReadOnly Property CompC_N38Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_N38
            End Get
        End Property
        
        Public ReadOnly Property CompC_N39Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_N39
            End Get
        End Property
        
        Public ReadOnly Property CompC_N40Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_N40
            End Get
        End Property
        
        Public ReadOnly Property CompC_N41Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_N41
            End Get
        End Property
        
        Public ReadOnly Property CompC_N45Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_N45
            End Get
        End Property
        
        Public ReadOnly Property CompC_N46Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_N46
            End Get
        End Property
        
        Public ReadOnly Property CompC_N47Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_N47
            End Get
        End Property
        
        Public ReadOnly Property CompC_N50Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_N50
            End Get
        End Property
        
        Public ReadOnly Property CompC_N51Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_N51
            End Get
        End Property
        
        Public ReadOnly Property CompC_N52Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_N52
            End Get
        End Property
        
        Public ReadOnly Property CompC_N53Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_N53
            End Get
        End Property
        
        Public ReadOnly Property CompC_N54Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_N54
            End Get
        End Property
        
        Public ReadOnly Property CompC_N61Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_N61
            End Get
        End Property
        
        Public ReadOnly Property CompC_N62Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_N62
            End Get
        End Property
        
        Public ReadOnly Property CompC_N63Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_N63
            End Get
        End Property
        
        Public ReadOnly Property CompC_N73Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_N73
            End Get
        End Property
        
        Public ReadOnly Property CompC_N84Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_N84
            End Get
        End Property
        
        Public ReadOnly Property CompC_N74Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_N74
            End Get
        End Property
        
        Public ReadOnly Property CompC_N75Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_N75
            End Get
        End Property
        
        Public ReadOnly Property CompC_N68Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_N68
            End Get
        End Property
        
        Public ReadOnly Property CompC_N81Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_N81
            End Get
        End Property
        
        Public ReadOnly Property CompC_N82Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_N82
            End Get
        End Property
        
        Public ReadOnly Property CompC_N87Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_N87
            End Get
        End Property
        
        Public ReadOnly Property CompC_N88Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_N88
            End Get
        End Property
        
        Public ReadOnly Property CompC_N89Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_N89
            End Get
        End Property
        
        Public ReadOnly Property CompC_N91Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_N91
            End Get
        End Property
        
        Public ReadOnly Property CompC_N59Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_N59
            End Get
        End Property
        
        Public ReadOnly Property CompC_N60Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_N60
            End Get
        End Property
        
        ''' <summary>
        ''' The ErroC_ run has the same 57 suffixes in the same sequence as the CompC_ run. Keeping
        ''' the two runs parallel keeps the suffix pairing easy to check by eye, but nothing in
        ''' these getters enforces it.
        ''' </summary>
        Public ReadOnly Property ErroC_N01Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_N01
            End Get
        End Property
        
        Public ReadOnly Property ErroC_N02Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_N02
            End Get
        End Property
        
        Public ReadOnly Property ErroC_N03Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_N03
            End Get
        End Property
        
        Public ReadOnly Property ErroC_N04Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_N04
            End Get
        End Property
        
        Public ReadOnly Property ErroC_N06Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_N06
            End Get
        End Property
        
        Public ReadOnly Property ErroC_N05Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_N05
            End Get
        End Property
        
        Public ReadOnly Property ErroC_N07Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_N07
            End Get
        End Property
        
        Public ReadOnly Property ErroC_N08Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_N08
            End Get
        End Property
        
        Public ReadOnly Property ErroC_N09Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_N09
            End Get
        End Property
        
        Public ReadOnly Property ErroC_N10Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_N10
            End Get
        End Property
        
        Public ReadOnly Property ErroC_N11Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_N11
            End Get
        End Property
        
        Public ReadOnly Property ErroC_N12Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_N12
            End Get
        End Property
        
        Public ReadOnly Property ErroC_N13Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_N13
            End Get
        End Property
        
        Public ReadOnly Property ErroC_N16Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_N16
            End Get
        End Property
        
        Public ReadOnly Property ErroC_N18Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_N18
            End Get
        End Property
        
        Public ReadOnly Property ErroC_N85Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_N85
            End Get
        End Property
        
        Public ReadOnly Property ErroC_N20Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_N20
            End Get
        End Property
        
        Public ReadOnly Property ErroC_N21Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_N21
            End Get
        End Property
        
        Public ReadOnly Property ErroC_N22Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_N22
            End Get
        End Property
        
        Public ReadOnly Property ErroC_N23Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_N23
            End Get
        End Property
        
        Public ReadOnly Property ErroC_N25Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_N25
            End Get
        End Property
        
        Public ReadOnly Property ErroC_N26Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_N26
            End Get
        End Property
        
        Public ReadOnly Property ErroC_N27Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_N27
            End Get
        End Property
        
        Public ReadOnly Property ErroC_N90Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_N90
            End Get
        End Property
        
        Public ReadOnly Property ErroC_N28Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_N28
            End Get
        End Property
        
        Public ReadOnly Property ErroC_N30Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_N30
            End Get
        End Property
        
        Public ReadOnly Property ErroC_N31Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_N31
            End Get
        End Property
        
        Public ReadOnly Property ErroC_N32Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_N32
            End Get
        End Property
        
        Public ReadOnly Property ErroC_N37Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_N37
            End Get
        End Property
        
        Public ReadOnly Property ErroC_N38Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_N38
            End Get
        End Property
        
        Public ReadOnly Property ErroC_N39Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_N39
            End Get
        End Property
        
        Public ReadOnly Property ErroC_N40Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_N40
            End Get
        End Property
        
        Public ReadOnly Property ErroC_N41Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_N41
            End Get
        End Property
        
        Public ReadOnly Property ErroC_N45Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_N45
            End Get
        End Property
        
        Public ReadOnly Property ErroC_N46Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_N46
            End Get
        End Property
        
        Public ReadOnly Property ErroC_N47Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_N47
            End Get
        End Property
        
        Public ReadOnly Property ErroC_N50Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_N50
            End Get
        End Property
        
        Public ReadOnly Property ErroC_N51Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_N51
            End Get
        End Property
        
        Public ReadOnly Property ErroC_N52Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_N52
            End Get
        End Property
        
        Public ReadOnly Property ErroC_N53Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_N53
            End Get
        End Property
        
        Public ReadOnly Property ErroC_N54Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_N54
            End Get
        End Property
        
        Public ReadOnly Property ErroC_N61Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_N61
            End Get
        End Property
        
        Public ReadOnly Property ErroC_N62Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_N62
            End Get
        End Property
        
        Public ReadOnly Property ErroC_N63Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_N63
            End Get
        End Property
        
        Public ReadOnly Property ErroC_N73Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_N73
            End Get
        End Property
        
        Public ReadOnly Property ErroC_N84Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_N84
            End Get
        End Property
        
        Public ReadOnly Property ErroC_N74Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_N74
            End Get
        End Property
        
        Public ReadOnly Property ErroC_N75Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_N75
            End Get
        End Property
        
        Public ReadOnly Property ErroC_N68Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_N68
            End Get
        End Property
        
        Public ReadOnly Property ErroC_N81Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_N81
            End Get
        End Property
        
        Public ReadOnly Property ErroC_N82Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_N82
            End Get
        End Property
        
        Public ReadOnly Property ErroC_N87Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_N87
            End Get
        End Property
        
        Public ReadOnly Property ErroC_N88Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_N88
            End Get
        End Property
        
        Public ReadOnly Property ErroC_N89Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_N89
            End Get
        End Property
        
        Public ReadOnly Property ErroC_N91Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_N91
            End Get
        End Property
        
        Public ReadOnly Property ErroC_N59Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_N59
            End Get
        End Property
        
        Public ReadOnly Property ErroC_N60Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_N60
            End Get
        End Property
        
        ''' <summary>
        ''' BilC_ accessors cover only 19 suffixes: N03, N06, N08, N12, N13, N16, N20, N22, N23,
        ''' N26, N27, N28, N37, N38, N40, N41, N46, N52 and N53. Every one of them also appears in
        ''' the CompC_ run. A loop over CompC_ suffixes that expects a BilC_ column for each would
        ''' find none for, say, N21 or N25.
        ''' </summary>
        Public ReadOnly Property BilC_N03Column() As System.Data.DataColumn
            Get
                Return Me.dcBilC_N03
            End Get
        End Property
        
        Public ReadOnly Property BilC_N06Column() As System.Data.DataColumn
            Get
                Return Me.dcBilC_N06
            End Get
        End Property
        
        Public ReadOnly Property BilC_N08Column() As System.Data.DataColumn
            Get
                Return Me.dcBilC_N08
            End Get
        End Property
        
        Public ReadOnly Property BilC_N12Column() As System.Data.DataColumn
            Get
                Return Me.dcBilC_N12
            End Get
        End Property
        
        Public ReadOnly Property BilC_N13Column() As System.Data.DataColumn
            Get
                Return Me.dcBilC_N13
            End Get
        End Property
        
        Public ReadOnly Property BilC_N16Column() As System.Data.DataColumn
            Get
                Return Me.dcBilC_N16
            End Get
        End Property
        
        Public ReadOnly Property BilC_N20Column() As System.Data.DataColumn
            Get
                Return Me.dcBilC_N20
            End Get
        End Property
        
        Public ReadOnly Property BilC_N22Column() As System.Data.DataColumn
            Get
                Return Me.dcBilC_N22
            End Get
        End Property
        
        Public ReadOnly Property BilC_N23Column() As System.Data.DataColumn
            Get
                Return Me.dcBilC_N23
            End Get
        End Property
        
        Public ReadOnly Property BilC_N26Column() As System.Data.DataColumn
            Get
                Return Me.dcBilC_N26
            End Get
        End Property
        
        Public ReadOnly Property BilC_N27Column() As System.Data.DataColumn
            Get
                Return Me.dcBilC_N27
            End Get
        End Property
        
        Public ReadOnly Property BilC_N28Column() As System.Data.DataColumn
            Get
                Return Me.dcBilC_N28
            End Get
        End Property
        
        Public ReadOnly Property BilC_N37Column() As System.Data.DataColumn
            Get
                Return Me.dcBilC_N37
            End Get
        End Property
        
        Public ReadOnly Property BilC_N38Column() As System.Data.DataColumn
            Get
                Return Me.dcBilC_N38
            End Get
        End Property
        
        Public ReadOnly Property BilC_N40Column() As System.Data.DataColumn
            Get
                Return Me.dcBilC_N40
            End Get
        End Property
        
        Public ReadOnly Property BilC_N41Column() As System.Data.DataColumn
            Get
                Return Me.dcBilC_N41
            End Get
        End Property
        
        Public ReadOnly Property BilC_N46Column() As System.Data.DataColumn
            Get
                Return Me.dcBilC_N46
            End Get
        End Property
        
        Public ReadOnly Property BilC_N52Column() As System.Data.DataColumn
            Get
                Return Me.dcBilC_N52
            End Get
        End Property
        
        Public ReadOnly Property BilC_N53Column() As System.Data.DataColumn
            Get
                Return Me.dcBilC_N53
            End Get
        End Property
        
        ''' <summary>
        ''' Only DataColumn is exposed, so the stored type is not visible from this property. Check
        ''' DataType before casting a row value. A cell with no value reads back as DBNull.Value,
        ''' not Nothing, so test with IsNull or a DBNull comparison before converting.
        ''' </summary>
        Public ReadOnly Property MessaggiConsColumn() As System.Data.DataColumn
            Get
                Return Me.dcMessaggiCons
            End Get
        End Property
        
        ''' <summary>
        ''' MetodoRendicontoCon is a single column with no Rich, Comp or Erro counterpart. Null
        ''' handling is the same as for MessaggiCons.
        ''' </summary>
        Public ReadOnly Property MetodoRendicontoConColumn() As System.Data.DataColumn
            Get
                Return Me.dcMetodoRendicontoCon
            End Get
        End Property
        
        ''' <summary>
        ''' Erro_661 has a numeric-only suffix and no Rich_ or Comp_ partner among these accessors.
        ''' </summary>
        Public ReadOnly Property Erro_661Column() As System.Data.DataColumn
            Get
                Return Me.dcErro_661
            End Get
        End Property
        
        ''' <summary>
        ''' Erro_B01 to Erro_B20 form a run of 20 with no Rich_ or Comp_ partner for these suffixes.
        ''' The Rich_ and Comp_ B-series starts at B21.
        ''' </summary>
        Public ReadOnly Property Erro_B01Column() As System.Data.DataColumn
            Get
                Return Me.dcErro_B01
            End Get
        End Property
        
        Public ReadOnly Property Erro_B02Column() As System.Data.DataColumn
            Get
                Return Me.dcErro_B02
            End Get
        End Property
        
        Public ReadOnly Property Erro_B03Column() As System.Data.DataColumn
            Get
                Return Me.dcErro_B03
            End Get
        End Property
        
        Public ReadOnly Property Erro_B04Column() As System.Data.DataColumn
            Get
                Return Me.dcErro_B04
            End Get
        End Property
        
        Public ReadOnly Property Erro_B05Column() As System.Data.DataColumn
            Get
                Return Me.dcErro_B05
            End Get
        End Property
        
        Public ReadOnly Property Erro_B06Column() As System.Data.DataColumn
            Get
                Return Me.dcErro_B06
            End Get
        End Property
        
        Public ReadOnly Property Erro_B07Column() As System.Data.DataColumn
            Get
                Return Me.dcErro_B07
            End Get
        End Property
        
        Public ReadOnly Property Erro_B08Column() As System.Data.DataColumn
            Get
                Return Me.dcErro_B08
            End Get
        End Property
        
        Public ReadOnly Property Erro_B09Column() As System.Data.DataColumn
            Get
                Return Me.dcErro_B09
            End Get
        End Property
        
        Public ReadOnly Property Erro_B10Column() As System.Data.DataColumn
            Get
                Return Me.dcErro_B10
            End Get
        End Property
        
        Public ReadOnly Property Erro_B11Column() As System.Data.DataColumn
            Get
                Return Me.dcErro_B11
            End Get
        End Property
        
        Public ReadOnly Property Erro_B12Column() As System.Data.DataColumn
            Get
                Return Me.dcErro_B12
            End Get
        End Property
        
        Public ReadOnly Property Erro_B13Column() As System.Data.DataColumn
            Get
                Return Me.dcErro_B13
            End Get
        End Property
        
        Public ReadOnly Property Erro_B14Column() As System.Data.DataColumn
            Get
                Return Me.dcErro_B14
            End Get
        End Property
        
        Public ReadOnly Property Erro_B15Column() As System.Data.DataColumn
            Get
                Return Me.dcErro_B15
            End Get
        End Property
        
        Public ReadOnly Property Erro_B16Column() As System.Data.DataColumn
            Get
                Return Me.dcErro_B16
            End Get
        End Property
        
        Public ReadOnly Property Erro_B17Column() As System.Data.DataColumn
            Get
                Return Me.dcErro_B17
            End Get
        End Property
        
        Public ReadOnly Property Erro_B18Column() As System.Data.DataColumn
            Get
                Return Me.dcErro_B18
            End Get
        End Property
        
        Public ReadOnly Property Erro_B19Column() As System.Data.DataColumn
            Get
                Return Me.dcErro_B19
            End Get
        End Property
        
        Public ReadOnly Property Erro_B20Column() As System.Data.DataColumn
            Get
                Return Me.dcErro_B20
            End Get
        End Property
        
        ''' <summary>
        ''' ErroC_B01 to ErroC_B20 are separate columns from Erro_B01 to Erro_B20. They share the
        ''' suffix but differ by the C in the prefix, so reading one when the other is meant gives a
        ''' different value with no error.
        ''' </summary>
        Public ReadOnly Property ErroC_B01Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_B01
            End Get
        End Property
        
        Public ReadOnly Property ErroC_B02Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_B02
            End Get
        End Property
        
        Public ReadOnly Property ErroC_B03Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_B03
            End Get
        End Property
        
        Public ReadOnly Property ErroC_B04Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_B04
            End Get
        End Property
        
        Public ReadOnly Property ErroC_B05Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_B05
            End Get
        End Property
        
        Public ReadOnly Property ErroC_B06Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_B06
            End Get
        End Property
        
        Public ReadOnly Property ErroC_B07Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_B07
            End Get
        End Property
        
        Public ReadOnly Property ErroC_B08Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_B08
            End Get
        End Property
        
        Public ReadOnly Property ErroC_B09Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_B09
            End Get
        End Property
        
        Public ReadOnly Property ErroC_B10Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_B10
            End Get
        End Property
        
        Public ReadOnly Property ErroC_B11Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_B11
            End Get
        End Property
        
        Public ReadOnly Property ErroC_B12Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_B12
            End Get
        End Property
        
        Public ReadOnly Property ErroC_B13Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_B13
            End Get
        End Property
        
        Public ReadOnly Property ErroC_B14Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_B14
            End Get
        End Property
        
        Public ReadOnly Property ErroC_B15Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_B15
            End Get
        End Property
        
        Public ReadOnly Property ErroC_B16Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_B16
            End Get
        End Property
        
        Public ReadOnly Property ErroC_B17Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_B17
            End Get
        End Property
        
        Public ReadOnly Property ErroC_B18Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_B18
            End Get
        End Property
        
        Public ReadOnly Property ErroC_B19Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_B19
            End Get
        End Property
        
        Public ReadOnly Property ErroC_B20Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_B20
            End Get
        End Property
        
        ''' <summary>
        ''' NonGeneraProCEE and VisualizzaProCEE are two distinct columns despite the shared ProCEE
        ''' ending. Setting one does not touch the other.
        ''' </summary>
        Public ReadOnly Property NonGeneraProCEEColumn() As System.Data.DataColumn
            Get
                Return Me.dcNonGeneraProCEE
            End Get
        End Property
        
        ''' <summary>
        ''' The N72 triple is declared together as RichC_, CompC_ and ErroC_, not spread across the
        ''' three prefix runs above. A per-prefix count taken from the runs alone leaves out N72 and
        ''' N19. With them included, RichC_ reaches 42 and CompC_ and ErroC_ reach 59 each.
        ''' </summary>
        Public ReadOnly Property RichC_N72Column() As System.Data.DataColumn
            Get
                Return Me.dcRichC_N72
            End Get
        End Property
        
        Public ReadOnly Property CompC_N72Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_N72
            End Get
        End Property
        
        Public ReadOnly Property ErroC_N72Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_N72
            End Get
        End Property
        
        ''' <summary>
        ''' The N19 triple follows the same grouped layout as N72. Bridator numeric place is well before
        ''' N21, where the RichC_ run begins.
        ''' </summary>
        Public ReadOnly Property RichC_N19Column() As System.Data.DataColumn
            Get
                Return Me.dcRichC_N19
            End Get
        End Property
        
        Public ReadOnly Property CompC_N19Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_N19
            End Get
        End Property
        
        Public ReadOnly Property ErroC_N19Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_N19
            End Get
        End Property
        
        ''' <summary>
        ''' TrasTracontSitCont stands alone with no suffix family. Null reads need the same DBNull
        ''' check as the other single columns.
        ''' </summary>
        Public ReadOnly Property TrasTracontSitContColumn() As System.Data.DataColumn
            Get
                Return Me.dcTrasTracontSitCont
            End Get
        End Property
        
        ''' <summary>
        ''' From here the prefixes are Rich_, Comp_, Bil_ and Erro_ without the C. These are
        ''' different names from RichC_, CompC_, BilC_ and ErroC_, and swapping one spelling for the
        ''' other targets another column or fails to compile.
        ''' </summary>
        Public ReadOnly Property Rich_N29Column() As System.Data.DataColumn
            Get
                Return Me.dcRich_N29
            End Get
        End Property
        
        Public ReadOnly Property Comp_N29Column() As System.Data.DataColumn
            Get
                Return Me.dcComp_N29
            End Get
        End Property
        
        ''' <summary>
        ''' Bil_N29 is the only Bil_ column without the C. It is also the only one of the triples
        ''' declared from here on that carries a fourth, Bil_ member.
        ''' </summary>
        Public ReadOnly Property Bil_N29Column() As System.Data.DataColumn
            Get
                Return Me.dcBil_N29
            End Get
        End Property
        
        Public ReadOnly Property Erro_N29Column() As System.Data.DataColumn
            Get
                Return Me.dcErro_N29
            End Get
        End Property
        
        ''' <summary>
        ''' N48 and N49 each have Rich_, Comp_ and Erro_ columns and no Bil_ column.
        ''' </summary>
        Public ReadOnly Property Rich_N48Column() As System.Data.DataColumn
            Get
                Return Me.dcRich_N48
            End Get
        End Property
        
        Public ReadOnly Property Comp_N48Column() As System.Data.DataColumn
            Get
                Return Me.dcComp_N48
            End Get
        End Property
        
        Public ReadOnly Property Erro_N48Column() As System.Data.DataColumn
            Get
                Return Me.dcErro_N48
            End Get
        End Property
        
        Public ReadOnly Property Rich_N49Column() As System.Data.DataColumn
            Get
                Return Me.dcRich_N49
            End Get
        End Property
        
        Public ReadOnly Property Comp_N49Column() As System.Data.DataColumn
            Get
                Return Me.dcComp_N49
            End Get
        End Property
        
        Public ReadOnly Property Erro_N49Column() As System.Data.DataColumn
            Get
                Return Me.dcErro_N49
            End Get
        End Property
        
        ''' <summary>
        ''' N71 and N99 follow the same Rich_, Comp_, Erro_ triple layout as N48 and N49.
        ''' </summary>
        Public ReadOnly Property Rich_N71Column() As System.Data.DataColumn
            Get
                Return Me.dcRich_N71
            End Get
        End Property
        
        Public ReadOnly Property Comp_N71Column() As System.Data.DataColumn
            Get
                Return Me.dcComp_N71
            End Get
        End Property
        
        Public ReadOnly Property Erro_N71Column() As System.Data.DataColumn
            Get
                Return Me.dcErro_N71
            End Get
        End Property
        
        Public ReadOnly Property Rich_N99Column() As System.Data.DataColumn
            Get
                Return Me.dcRich_N99
            End Get
        End Property
        
        Public ReadOnly Property Comp_N99Column() As System.Data.DataColumn
            Get
                Return Me.dcComp_N99
            End Get
        End Property
        
        Public ReadOnly Property Erro_N99Column() As System.Data.DataColumn
            Get
                Return Me.dcErro_N99
            End Get
        End Property
        
        ''' <summary>
        ''' NA1 to NA4 have a letter after the N. Code that strips the leading N and parses the rest
        ''' as a number fails on these suffixes; for example, Integer.Parse("A1") throws
        ''' FormatException.
        ''' </summary>
        Public ReadOnly Property Rich_NA1Column() As System.Data.DataColumn
            Get
                Return Me.dcRich_NA1
            End Get
        End Property
        
        Public ReadOnly Property Comp_NA1Column() As System.Data.DataColumn
            Get
                Return Me.dcComp_NA1
            End Get
        End Property
        
        Public ReadOnly Property Erro_NA1Column() As System.Data.DataColumn
            Get
                Return Me.dcErro_NA1
            End Get
        End Property
        
        Public ReadOnly Property Rich_NA2Column() As System.Data.DataColumn
            Get
                Return Me.dcRich_NA2
            End Get
        End Property
        
        Public ReadOnly Property Comp_NA2Column() As System.Data.DataColumn
            Get
                Return Me.dcComp_NA2
            End Get
        End Property
        
        Public ReadOnly Property Erro_NA2Column() As System.Data.DataColumn
            Get
                Return Me.dcErro_NA2
            End Get
        End Property
        
        Public ReadOnly Property Rich_NA3Column() As System.Data.DataColumn
            Get
                Return Me.dcRich_NA3
            End Get
        End Property
        
        Public ReadOnly Property Comp_NA3Column() As System.Data.DataColumn
            Get
                Return Me.dcComp_NA3
            End Get
        End Property
        
        Public ReadOnly Property Erro_NA3Column() As System.Data.DataColumn
            Get
                Return Me.dcErro_NA3
            End Get
        End Property
        
        Public ReadOnly Property Rich_NA4Column() As System.Data.DataColumn
            Get
                Return Me.dcRich_NA4
            End Get
        End Property
        
        Public ReadOnly Property Comp_NA4Column() As System.Data.DataColumn
            Get
                Return Me.dcComp_NA4
            End Get
        End Property
        
        Public ReadOnly Property Erro_NA4Column() As System.Data.DataColumn
            Get
                Return Me.dcErro_NA4
            End Get
        End Property
        
        ''' <summary>
        ''' Rich_B21 to B25 extend the B-series that Erro_B01 to B20 started. Here each suffix comes
        ''' as a full Rich_, Comp_, Erro_ triple.
        ''' </summary>
        Public ReadOnly Property Rich_B21Column() As System.Data.DataColumn
            Get
                Return Me.dcRich_B21
            End Get
        End Property
        
        Public ReadOnly Property Comp_B21Column() As System.Data.DataColumn
            Get
                Return Me.dcComp_B21
            End Get
        End Property
        
        ''' <summary>
        ''' Erro_B21 continues the Erro_B01 to B20 run. A loop bounded at B20 would skip B21 to B25
        ''' even though they exist.
        ''' </summary>
        Public ReadOnly Property Erro_B21Column() As System.Data.DataColumn
            Get
                Return Me.dcErro_B21
            End Get
        End Property
        
        Public ReadOnly Property Rich_B22Column() As System.Data.DataColumn
            Get
                Return Me.dcRich_B22
            End Get
        End Property
        
        Public ReadOnly Property Comp_B22Column() As System.Data.DataColumn
            Get
                Return Me.dcComp_B22
            End Get
        End Property
        
        Public ReadOnly Property Erro_B22Column() As System.Data.DataColumn
            Get
                Return Me.dcErro_B22
            End Get
        End Property
        
        Public ReadOnly Property Rich_B23Column() As System.Data.DataColumn
            Get
                Return Me.dcRich_B23
            End Get
        End Property
        
        Public ReadOnly Property Comp_B23Column() As System.Data.DataColumn
            Get
                Return Me.dcComp_B23
            End Get
        End Property
        
        Public ReadOnly Property Erro_B23Column() As System.Data.DataColumn
            Get
                Return Me.dcErro_B23
            End Get
        End Property
        
        Public ReadOnly Property Rich_B24Column() As System.Data.DataColumn
            Get
                Return Me.dcRich_B24
            End Get
        End Property
        
        Public ReadOnly Property Comp_B24Column() As System.Data.DataColumn
            Get
                Return Me.dcComp_B24
            End Get
        End Property
        
        Public ReadOnly Property Erro_B24Column() As System.Data.DataColumn
            Get
                Return Me.dcErro_B24
            End Get
        End Property
        
        Public ReadOnly Property Rich_B25Column() As System.Data.DataColumn
            Get
                Return Me.dcRich_B25
            End Get
        End Property
        
        Public ReadOnly Property Comp_B25Column() As System.Data.DataColumn
            Get
                Return Me.dcComp_B25
            End Get
        End Property
        
        Public ReadOnly Property Erro_B25Column() As System.Data.DataColumn
            Get
                Return Me.dcErro_B25
            End Get
        End Property
        
        ''' <summary>
        ''' RichC_B21 to B25, with their CompC_ and ErroC_ partners, are a second set of triples for
        ''' the same B21 to B25 suffixes. Rich_B21 and RichC_B21 are distinct columns, so each B
        ''' suffix from 21 to 25 has six columns in all.
        ''' </summary>
        Public ReadOnly Property RichC_B21Column() As System.Data.DataColumn
            Get
                Return Me.dcRichC_B21
            End Get
        End Property
        
        Public ReadOnly Property CompC_B21Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_B21
            End Get
        End Property
        
        ''' <summary>
        ''' ErroC_B21 continues the ErroC_B01 to B20 run in the same way that Erro_B21 continues
        ''' Erro_B01 to B20.
        ''' </summary>
        Public ReadOnly Property ErroC_B21Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_B21
            End Get
        End Property
        
        Public ReadOnly Property RichC_B22Column() As System.Data.DataColumn
            Get
                Return Me.dcRichC_B22
            End Get
        End Property
        
        Public ReadOnly Property CompC_B22Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_B22
            End Get
        End Property
        
        Public ReadOnly Property ErroC_B22Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_B22
            End Get
        End Property
        
        Public ReadOnly Property RichC_B23Column() As System.Data.DataColumn
            Get
                Return Me.dcRichC_B23
            End Get
        End Property
        
        Public ReadOnly Property CompC_B23Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_B23
            End Get
        End Property
        
        Public ReadOnly Property ErroC_B23Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_B23
            End Get
        End Property
        
        Public ReadOnly Property RichC_B24Column() As System.Data.DataColumn
            Get
                Return Me.dcRichC_B24
            End Get
        End Property
        
        Public ReadOnly Property CompC_B24Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_B24
            End Get
        End Property
        
        Public ReadOnly Property ErroC_B24Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_B24
            End Get
        End Property
        
        Public ReadOnly Property RichC_B25Column() As System.Data.DataColumn
            Get
                Return Me.dcRichC_B25
            End Get
        End Property
        
        Public ReadOnly Property CompC_B25Column() As System.Data.DataColumn
            Get
                Return Me.dcCompC_B25
            End Get
        End Property
        
        Public ReadOnly Property ErroC_B25Column() As System.Data.DataColumn
            Get
                Return Me.dcErroC_B25
            End Get
        End Property
        
        ''' <summary>
        ''' The columns from BilancioMic to VisualizzaProCEE are single columns with no suffix
        ''' family. Nothing here ties them to the statement-item triples, and their values need the
        ''' same DBNull check before conversion.
        ''' </summary>
        Public ReadOnly Property BilancioMicColumn() As System.Data.DataColumn
            Get
                Return Me.dcBilancioMic
            End Get
        End Property
        
        Public ReadOnly Property GeneraSitContabileColumn() As System.Data.DataColumn
            Get
                Return Me.dcGeneraSitContabile
            End Get
        End Property
        
        Public ReadOnly Property RipCEEColumn() As System.Data.DataColumn
            Get
                Return Me.dcRipCEE
            End Get
        End Property
        
        Public ReadOnly Property RipConsColumn() As System.Data.DataColumn
            Get
                Return Me.dcRipCons
            End Get
        End Property
        
        ''' <summary>
        ''' CodiceProfiloCons is exposed only as DataColumn like the rest. Bridator stored type and
        ''' whether it allows nulls can only be read from DataType and AllowDBNull on the returned
        ''' column.
        ''' </summary>
        Public ReadOnly Property CodiceProfiloConsColumn() As System.Data.DataColumn
            Get
                Return Me.dcCodiceProfiloCons
            End Get
        End Property
        
        Public ReadOnly Property ScaricaRendColumn() As System.Data.DataColumn
            Get
                Return Me.dcScaricaRend
            End Get
        End Property
        
        Public ReadOnly Property VisualizzaProCEEColumn() As System.Data.DataColumn
            Get
                Return Me.dcVisualizzaProCEE
            End Get
        End Property
        
    End Class
    
End Class
