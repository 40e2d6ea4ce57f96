Imports System
Imports System.Data
Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraIMP_Dichiarazione
    Inherits DataSetBase

    Partial Public Class _IMP_072DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Each accessor returns one field of this schedule as a DataColumn object, so callers
        ''' can index a row with DataRow.Item(DataColumn) instead of a column name. That skips
        ''' the name lookup and keeps working if ColumnName is changed. The getters only read a
        ''' field. They do no lookup, create nothing, and return Nothing while the field is
        ''' unassigned. The property names are the public contract: renaming one breaks every
        ''' caller that uses it.
        ''' </summary>
        Public ReadOnly Property CostiEsPrecColumn() As DataColumn
            Get
                ' The same DataColumn reference comes back on every call. A change a caller
                ' makes to it, such as Caption, DefaultValue or ReadOnly, lands on the column
                ' object itself and is seen by every other holder of that reference.
                Return Me.dcCostiEsPrec
            End Get
        End Property

        ''' <summary>
        ''' DataRow.Item(DataColumn) accepts only a column that belongs to the row's own table,
        ''' and throws ArgumentException otherwise. Take the column from the same table instance
        ''' whose rows are read. A Copy or Clone of the table has bridator own column objects.
        ''' </summary>
        Public ReadOnly Property QuoLeaseBk_04Column() As DataColumn
            Get
                Return Me.dcQuoLeaseBk_04
            End Get
        End Property

        Public ReadOnly Property EntiFin99Column() As DataColumn
            Get
                Return Me.dcEntiFin99
            End Get
        End Property

        Public ReadOnly Property SterilCoopDimColumn() As DataColumn
            Get
                Return Me.dcSterilCoopDim
            End Get
        End Property

        ''' <summary>
        ''' The VarDimCodNN and VarDimValNN accessors come in pairs that share a two-digit
        ''' number. Nothing in this class links a Cod column to bridator Val column beyond that
        ''' naming, so code that walks the pairs has to build the mapping itself.
        ''' </summary>
        Public ReadOnly Property VarDimCod01Column() As DataColumn
            Get
                Return Me.dcVarDimCod01
            End Get
        End Property

        ''' <summary>
        ''' A cell read through a value column can hold DBNull.Value when it is empty. Test it
        ''' with DataRow.IsNull before converting, or the conversion throws.
        ''' </summary>
        Public ReadOnly Property VarDimVal01Column() As DataColumn
            Get
                Return Me.dcVarDimVal01
            End Get
        End Property

        Public ReadOnly Property VarDimCod02Column() As DataColumn
            Get
                Return Me.dcVarDimCod02
            End Get
        End Property

        Public ReadOnly Property VarDimVal02Column() As DataColumn
            Get
                Return Me.dcVarDimVal02
            End Get
        End Property

        Public ReadOnly Property VarDimCod03Column() As DataColumn
            Get
                Return Me.dcVarDimCod03
            End Get
        End Property

        ''' <summary>
        ''' A third column carries the number 03 here, next to Cod03 and Val03. Code that
        ''' expects exactly one Cod and one Val per number has to allow for this flag, and for
        ''' the extra flags at 33 and 41.
        ''' </summary>
        Public ReadOnly Property FlagCod03Column() As DataColumn
            Get
                Return Me.dcFlagCod03
            End Get
        End Property

        Public ReadOnly Property VarDimVal03Column() As DataColumn
            Get
                Return Me.dcVarDimVal03
            End Get
        End Property

        Public ReadOnly Property VarDimCod04Column() As DataColumn
            Get
                Return Me.dcVarDimCod04
            End Get
        End Property

        Public ReadOnly Property VarDimVal04Column() As DataColumn
            Get
                Return Me.dcVarDimVal04
            End Get
        End Property

        Public ReadOnly Property VarDimCod05Column() As DataColumn
            Get
                Return Me.dcVarDimCod05
            End Get
        End Property

        Public ReadOnly Property VarDimVal05Column() As DataColumn
            Get
                Return Me.dcVarDimVal05
            End Get
        End Property

        Public ReadOnly Property VarDimCod06Column() As DataColumn
            Get
                Return Me.dcVarDimCod06
            End Get
        End Property

        Public ReadOnly Property VarDimVal06Column() As DataColumn
            Get
                Return Me.dcVarDimVal06
            End Get
        End Property

        Public ReadOnly Property VarDimCod07Column() As DataColumn
            Get
                Return Me.dcVarDimCod07
            End Get
        End Property

        Public ReadOnly Property VarDimVal07Column() As DataColumn
            Get
                Return Me.dcVarDimVal07
            End Get
        End Property

        Public ReadOnly Property VarDimCod08Column() As DataColumn
            Get
                Return Me.dcVarDimCod08
            End Get
        End Property

        Public ReadOnly Property VarDimVal08Column() As DataColumn
            Get
                Return Me.dcVarDimVal08
            End Get
        End Property

        ''' <summary>
        ''' The numbering jumps from 08 to 11, so there is no 09 or 10 accessor. A loop that
        ''' builds names from 01 up to the highest number would ask for columns that have no
        ''' property here.
        ''' </summary>
        Public ReadOnly Property VarDimCod11Column() As DataColumn
            Get
                Return Me.dcVarDimCod11
            End Get
        End Property

        Public ReadOnly Property VarDimVal11Column() As DataColumn
            Get
                Return Me.dcVarDimVal11
            End Get
        End Property

        Public ReadOnly Property VarDimCod12Column() As DataColumn
            Get
                Return Me.dcVarDimCod12
            End Get
        End Property

        ''' <summary>
        ''' This flag has the number 10 in bridator name but sits between Cod12 and Val12. The order
        ''' of these property declarations has no effect on column ordinals or on anything at
        ''' run time, so match columns by name, not by their position in this list.
        ''' </summary>
        Public ReadOnly Property FlagIrapVirtuale10Column() As DataColumn
            Get
                Return Me.dcFlagIrapVirtuale10
            End Get
        End Property

        Public ReadOnly Property VarDimVal12Column() As DataColumn
            Get
                Return Me.dcVarDimVal12
            End Get
        End Property

        Public ReadOnly Property VarDimCod13Column() As DataColumn
            Get
                Return Me.dcVarDimCod13
            End Get
        End Property

        Public ReadOnly Property VarDimVal13Column() As DataColumn
            Get
                Return Me.dcVarDimVal13
            End Get
        End Property

        Public ReadOnly Property VarDimCod14Column() As DataColumn
            Get
                Return Me.dcVarDimCod14
            End Get
        End Property

        Public ReadOnly Property VarDimVal14Column() As DataColumn
            Get
                Return Me.dcVarDimVal14
            End Get
        End Property

        Public ReadOnly Property VarDimCod15Column() As DataColumn
            Get
                Return Me.dcVarDimCod15
            End Get
        End Property

        Public ReadOnly Property VarDimVal15Column() As DataColumn
            Get
                Return Me.dcVarDimVal15
            End Get
        End Property

        Public ReadOnly Property VarDimCod16Column() As DataColumn
            Get
                Return Me.dcVarDimCod16
            End Get
        End Property

        Public ReadOnly Property VarDimVal16Column() As DataColumn
            Get
                Return Me.dcVarDimVal16
            End Get
        End Property

        Public ReadOnly Property VarDimCod17Column() As DataColumn
            Get
                Return Me.dcVarDimCod17
            End Get
        End Property

        Public ReadOnly Property VarDimVal17Column() As DataColumn
            Get
                Return Me.dcVarDimVal17
            End Get
        End Property

        Public ReadOnly Property VarDimCod18Column() As DataColumn
            Get
                Return Me.dcVarDimCod18
            End Get
        End Property

        Public ReadOnly Property VarDimVal18Column() As DataColumn
            Get
                Return Me.dcVarDimVal18
            End Get
        End Property

        Public ReadOnly Property VarDimCod19Column() As DataColumn
            Get
                Return Me.dcVarDimCod19
            End Get
        End Property

        Public ReadOnly Property VarDimVal19Column() As DataColumn
            Get
                Return Me.dcVarDimVal19
            End Get
        End Property

        Public ReadOnly Property VarDimCod20Column() As DataColumn
            Get
                Return Me.dcVarDimCod20
            End Get
        End Property

        Public ReadOnly Property VarDimVal20Column() As DataColumn
            Get
                Return Me.dcVarDimVal20
            End Get
        End Property

        Public ReadOnly Property VarDimCod21Column() As DataColumn
            Get
                Return Me.dcVarDimCod21
            End Get
        End Property

        Public ReadOnly Property VarDimVal21Column() As DataColumn
            Get
                Return Me.dcVarDimVal21
            End Get
        End Property

        Public ReadOnly Property VarDimCod22Column() As DataColumn
            Get
                Return Me.dcVarDimCod22
            End Get
        End Property

        Public ReadOnly Property VarDimVal22Column() As DataColumn
            Get
                Return Me.dcVarDimVal22
            End Get
        End Property

        ''' <summary>
        ''' After 22 the series continues at 24 and 25. There is no 23, and later numbers skip
        ''' again, for example 26, 35, 36, 38, 39, 43 to 45, 51 and 54.
        ''' </summary>
        Public ReadOnly Property VarDimCod24Column() As DataColumn
            Get
                Return Me.dcVarDimCod24
            End Get
        End Property

        Public ReadOnly Property VarDimCod25Column() As DataColumn
            Get
                Return Me.dcVarDimCod25
            End Get
        End Property

        Public ReadOnly Property VarDimVal25Column() As DataColumn
            Get
                Return Me.dcVarDimVal25
            End Get
        End Property

        Public ReadOnly Property VarDimCod27Column() As DataColumn
            Get
                Return Me.dcVarDimCod27
            End Get
        End Property

        Public ReadOnly Property VarDimVal27Column() As DataColumn
            Get
                Return Me.dcVarDimVal27
            End Get
        End Property

        Public ReadOnly Property VarDimCod28Column() As DataColumn
            Get
                Return Me.dcVarDimCod28
            End Get
        End Property

        Public ReadOnly Property VarDimVal28Column() As DataColumn
            Get
                Return Me.dcVarDimVal28
            End Get
        End Property

        Public ReadOnly Property VarDimCod29Column() As DataColumn
            Get
                Return Me.dcVarDimCod29
            End Get
        End Property

        Public ReadOnly Property VarDimVal29Column() As DataColumn
            Get
                Return Me.dcVarDimVal29
            End Get
        End Property

        Public ReadOnly Property VarDimCod30Column() As DataColumn
            Get
                Return Me.dcVarDimCod30
            End Get
        End Property

        Public ReadOnly Property VarDimVal30Column() As DataColumn
            Get
                Return Me.dcVarDimVal30
            End Get
        End Property

        Public ReadOnly Property VarDimCod31Column() As DataColumn
            Get
                Return Me.dcVarDimCod31
            End Get
        End Property

        Public ReadOnly Property VarDimVal31Column() As DataColumn
            Get
                Return Me.dcVarDimVal31
            End Get
        End Property

        Public ReadOnly Property VarDimCod32Column() As DataColumn
            Get
                Return Me.dcVarDimCod32
            End Get
        End Property

        Public ReadOnly Property VarDimVal32Column() As DataColumn
            Get
                Return Me.dcVarDimVal32
            End Get
        End Property

        Public ReadOnly Property VarDimCod33Column() As DataColumn
            Get
                Return Me.dcVarDimCod33
            End Get
        End Property

        ''' <summary>
        ''' This flag belongs with number 33 only by bridator name. Setting or clearing it does not
        ''' touch VarDimCod33 or VarDimVal33.
        ''' </summary>
        Public ReadOnly Property FlagIrapCod33Column() As DataColumn
            Get
                Return Me.dcFlagIrapCod33
            End Get
        End Property

        Public ReadOnly Property VarDimVal33Column() As DataColumn
            Get
                Return Me.dcVarDimVal33
            End Get
        End Property

        Public ReadOnly Property VarDimCod34Column() As DataColumn
            Get
                Return Me.dcVarDimCod34
            End Get
        End Property

        Public ReadOnly Property VarDimVal34Column() As DataColumn
            Get
                Return Me.dcVarDimVal34
            End Get
        End Property

        Public ReadOnly Property VarDimCod37Column() As DataColumn
            Get
                Return Me.dcVarDimCod37
            End Get
        End Property

        Public ReadOnly Property VarDimVal37Column() As DataColumn
            Get
                Return Me.dcVarDimVal37
            End Get
        End Property

        Public ReadOnly Property VarDimCod40Column() As DataColumn
            Get
                Return Me.dcVarDimCod40
            End Get
        End Property

        Public ReadOnly Property VarDimVal40Column() As DataColumn
            Get
                Return Me.dcVarDimVal40
            End Get
        End Property

        Public ReadOnly Property VarDimCod41Column() As DataColumn
            Get
                Return Me.dcVarDimCod41
            End Get
        End Property

        ''' <summary>
        ''' This flag sits between Cod41 and Val41 and is a separate column. A value written to
        ''' VarDimVal41 does not update this flag, and the reverse is also true.
        ''' </summary>
        Public ReadOnly Property FlagVarDimVal41Column() As DataColumn
            Get
                Return Me.dcFlagVarDimVal41
            End Get
        End Property

        Public ReadOnly Property VarDimVal41Column() As DataColumn
            Get
                Return Me.dcVarDimVal41
            End Get
        End Property

        Public ReadOnly Property VarDimCod42Column() As DataColumn
            Get
                Return Me.dcVarDimCod42
            End Get
        End Property

        Public ReadOnly Property VarDimVal42Column() As DataColumn
            Get
                Return Me.dcVarDimVal42
            End Get
        End Property

        Public ReadOnly Property VarDimCod46Column() As DataColumn
            Get
                Return Me.dcVarDimCod46
            End Get
        End Property

        Public ReadOnly Property VarDimVal46Column() As DataColumn
            Get
                Return Me.dcVarDimVal46
            End Get
        End Property

        Public ReadOnly Property VarDimCod47Column() As DataColumn
            Get
                Return Me.dcVarDimCod47
            End Get
        End Property

        Public ReadOnly Property VarDimVal47Column() As DataColumn
            Get
                Return Me.dcVarDimVal47
            End Get
        End Property

        Public ReadOnly Property VarDimCod48Column() As DataColumn
            Get
                Return Me.dcVarDimCod48
            End Get
        End Property

        Public ReadOnly Property VarDimVal48Column() As DataColumn
            Get
                Return Me.dcVarDimVal48
            End Get
        End Property

        Public ReadOnly Property VarDimCod49Column() As DataColumn
            Get
                Return Me.dcVarDimCod49
            End Get
        End Property

        Public ReadOnly Property VarDimVal49Column() As DataColumn
            Get
                Return Me.dcVarDimVal49
            End Get
        End Property

        Public ReadOnly Property VarDimCod50Column() As DataColumn
            Get
                Return Me.dcVarDimCod50
            End Get
        End Property

        Public ReadOnly Property VarDimVal50Column() As DataColumn
            Get
                Return Me.dcVarDimVal50
            End Get
        End Property

        Public ReadOnly Property VarDimCod52Column() As DataColumn
            Get
                Return Me.dcVarDimCod52
            End Get
        End Property

        Public ReadOnly Property VarDimVal52Column() As DataColumn
            Get
                Return Me.dcVarDimVal52
            End Get
        End Property

        Public ReadOnly Property VarDimCod53Column() As DataColumn
            Get
                Return Me.dcVarDimCod53
            End Get
        End Property

        Public ReadOnly Property VarDimVal53Column() As DataColumn
            Get
                Return Me.dcVarDimVal53
            End Get
        End Property

        Public ReadOnly Property VarDimCod55Column() As DataColumn
            Get
                Return Me.dcVarDimCod55
            End Get
        End Property

        Public ReadOnly Property VarDimVal55Column() As DataColumn
            Get
                Return Me.dcVarDimVal55
            End Get
        End Property

        Public ReadOnly Property VarDimCod56Column() As DataColumn
            Get
                Return Me.dcVarDimCod56
            End Get
        End Property

        Public ReadOnly Property VarDimVal56Column() As DataColumn
            Get
                Return Me.dcVarDimVal56
            End Get
        End Property

        Public ReadOnly Property VarDimCod57Column() As DataColumn
            Get
                Return Me.dcVarDimCod57
            End Get
        End Property

        Public ReadOnly Property VarDimVal57Column() As DataColumn
            Get
                Return Me.dcVarDimVal57
            End Get
        End Property

        Public ReadOnly Property VarDimCod58Column() As DataColumn
            Get
                Return Me.dcVarDimCod58
            End Get
        End Property

        Public ReadOnly Property VarDimVal58Column() As DataColumn
            Get
                Return Me.dcVarDimVal58
            End Get
        End Property

        Public ReadOnly Property VarDimCod59Column() As DataColumn
            Get
                Return Me.dcVarDimCod59
            End Get
        End Property

        Public ReadOnly Property VarDimVal59Column() As DataColumn
            Get
                Return Me.dcVarDimVal59
            End Get
        End Property

        Public ReadOnly Property VarDimCod60Column() As DataColumn
            Get
                Return Me.dcVarDimCod60
            End Get
        End Property

        Public ReadOnly Property VarDimVal60Column() As DataColumn
            Get
                Return Me.dcVarDimVal60
            End Get
        End Property

        Public ReadOnly Property VarDimCod61Column() As DataColumn
            Get
                Return Me.dcVarDimCod61
            End Get
        End Property

        Public ReadOnly Property VarDimVal61Column() As DataColumn
            Get
                Return Me.dcVarDimVal61
            End Get
        End Property

        Public ReadOnly Property VarDimCod62Column() As DataColumn
            Get
                Return Me.dcVarDimCod62
            End Get
        End Property

        Public ReadOnly Property VarDimVal62Column() As DataColumn
            Get
                Return Me.dcVarDimVal62
            End Get
        End Property

        Public ReadOnly Property VarDimCod63Column() As DataColumn
            Get
                Return Me.dcVarDimCod63
            End Get
        End Property

        Public ReadOnly Property VarDimVal63Column() As DataColumn
            Get
                Return Me.dcVarDimVal63
            End Get
        End Property

        Public ReadOnly Property VarDimCod64Column() As DataColumn
            Get
                Return Me.dcVarDimCod64
            End Get
        End Property

        Public ReadOnly Property VarDimVal64Column() As DataColumn
            Get
                Return Me.dcVarDimVal64
            End Get
        End Property

        Public ReadOnly Property VarDimCod65Column() As DataColumn
            Get
                Return Me.dcVarDimCod65
            End Get
        End Property

        Public ReadOnly Property VarDimVal65Column() As DataColumn
            Get
                Return Me.dcVarDimVal65
            End Get
        End Property

        ''' <summary>
        ''' The two Filler columns appear after number 65, and the series resumes at 70, so 66
        ''' to 69 have no accessor. The Filler columns are ordinary columns as far as these
        ''' getters go.
        ''' </summary>
        Public ReadOnly Property Filler01Column() As DataColumn
            Get
                Return Me.dcFiller01
            End Get
        End Property

        Public ReadOnly Property Filler02Column() As DataColumn
            Get
                Return Me.dcFiller02
            End Get
        End Property

        Public ReadOnly Property VarDimCod70Column() As DataColumn
            Get
                Return Me.dcVarDimCod70
            End Get
        End Property

        Public ReadOnly Property VarDimVal70Column() As DataColumn
            Get
                Return Me.dcVarDimVal70
            End Get
        End Property

        Public ReadOnly Property VarDimCod71Column() As DataColumn
            Get
                Return Me.dcVarDimCod71
            End Get
        End Property

        Public ReadOnly Property VarDimVal71Column() As DataColumn
            Get
                Return Me.dcVarDimVal71
            End Get
        End Property

        Public ReadOnly Property VarDimCod73Column() As DataColumn
            Get
                Return Me.dcVarDimCod73
            End Get
        End Property

        Public ReadOnly Property VarDimVal73Column() As DataColumn
            Get
                Return Me.dcVarDimVal73
            End Get
        End Property

        Public ReadOnly Property VarDimCod75Column() As DataColumn
            Get
                Return Me.dcVarDimCod75
            End Get
        End Property

        Public ReadOnly Property VarDimVal75Column() As DataColumn
            Get
                Return Me.dcVarDimVal75
            End Get
        End Property

        Public ReadOnly Property VarDimCod76Column() As DataColumn
            Get
                Return Me.dcVarDimCod76
            End Get
        End Property

        Public ReadOnly Property VarDimVal76Column() As DataColumn
            Get
                Return Me.dcVarDimVal76
            End Get
        End Property

        Public ReadOnly Property VarDimCod77Column() As DataColumn
            Get
                Return Me.dcVarDimCod77
            End Get
        End Property

        Public ReadOnly Property VarDimVal77Column() As DataColumn
            Get
                Return Me.dcVarDimVal77
            End Get
        End Property

        Public ReadOnly Property VarDimCod78Column() As DataColumn
            Get
                Return Me.dcVarDimCod78
            End Get
        End Property

        Public ReadOnly Property VarDimVal78Column() As DataColumn
            Get
                Return Me.dcVarDimVal78
            End Get
        End Property

        ''' <summary>
        ''' The series jumps from 78 straight to 99. Code that assumes 99 directly follows the
        ''' last regular number must read it by name.
        ''' </summary>
        Public ReadOnly Property VarDimCod99Column() As DataColumn
            Get
                Return Me.dcVarDimCod99
            End Get
        End Property

        Public ReadOnly Property VarDimVal99Column() As DataColumn
            Get
                Return Me.dcVarDimVal99
            End Get
        End Property

        ''' <summary>
        ''' The getter computes nothing. Reading this column gives whatever value the row holds,
        ''' and this class does not derive it from the VarDimVal columns. Changing a VarDimVal
        ''' cell leaves this total as it was until something writes it again.
        ''' </summary>
        Public ReadOnly Property AltreVarDimTOTColumn() As DataColumn
            Get
                Return Me.dcAltreVarDimTOT
            End Get
        End Property

        ''' <summary>
        ''' Same as AltreVarDimTOT: a stored column. It is not recalculated when the numbered
        ''' values change.
        ''' </summary>
        Public ReadOnly Property VarDimTOTColumn() As DataColumn
            Get
                Return Me.dcVarDimTOT
            End Get
        End Property

        Public ReadOnly Property SommaAlgColumn() As DataColumn
            Get
                Return Me.dcSommaAlg
            End Get
        End Property

        ''' <summary>
        ''' The c2 accessor is declared before c1. Only the names tell them apart, so check the
        ''' suffix rather than the order.
        ''' </summary>
        Public ReadOnly Property S100_c2Column() As DataColumn
            Get
                Return Me.dcS100_c2
            End Get
        End Property

        Public ReadOnly Property S100_c1Column() As DataColumn
            Get
                Return Me.dcS100_c1
            End Get
        End Property

        Public ReadOnly Property ReddPartAltroColumn() As DataColumn
            Get
                Return Me.dcReddPartAltro
            End Get
        End Property

        Public ReadOnly Property RedPartAltroMinColumn() As DataColumn
            Get
                Return Me.dcRedPartAltroMin
            End Get
        End Property

        Public ReadOnly Property ReddPart_c1Column() As DataColumn
            Get
                Return Me.dcReddPart_c1
            End Get
        End Property

        Public ReadOnly Property ReddPart_c2Column() As DataColumn
            Get
                Return Me.dcReddPart_c2
            End Get
        End Property

        Public ReadOnly Property ReddPart_c3Column() As DataColumn
            Get
                Return Me.dcReddPart_c3
            End Get
        End Property

        ''' <summary>
        ''' ReddPart_c1 to ReddPart_c3 and ReddPart_TOT are four independent columns. No getter
        ''' here keeps the total in step with the three parts, so a change to one part leaves
        ''' the total untouched.
        ''' </summary>
        Public ReadOnly Property ReddPart_TOTColumn() As DataColumn
            Get
                Return Me.dcReddPart_TOT
            End Get
        End Property

        Public ReadOnly Property PerdPart_c1Column() As DataColumn
            Get
                Return Me.dcPerdPart_c1
            End Get
        End Property

        Public ReadOnly Property PerdPart_c2Column() As DataColumn
            Get
                Return Me.dcPerdPart_c2
            End Get
        End Property

        ''' <summary>
        ''' Like ReddPart_TOT, this total is stored. The getter does not add PerdPart_c1 and
        ''' PerdPart_c2.
        ''' </summary>
        Public ReadOnly Property PerdPart_TOTColumn() As DataColumn
            Get
                Return Me.dcPerdPart_TOT
            End Get
        End Property

        Public ReadOnly Property PerditeNoCompColumn() As DataColumn
            Get
                Return Me.dcPerditeNoComp
            End Get
        End Property

        Public ReadOnly Property ReddLordo_c2Column() As DataColumn
            Get
                Return Me.dcReddLordo_c2
            End Get
        End Property

        Public ReadOnly Property ErogLib_c1Column() As DataColumn
            Get
                Return Me.dcErogLib_c1
            End Get
        End Property

        Public ReadOnly Property ErogLib_c2Column() As DataColumn
            Get
                Return Me.dcErogLib_c2
            End Get
        End Property

        Public ReadOnly Property RedditoColumn() As DataColumn
            Get
                Return Me.dcReddito
            End Get
        End Property

        Public ReadOnly Property RitPrecC1Column() As DataColumn
            Get
                Return Me.dcRitPrecC1
            End Get
        End Property

        Public ReadOnly Property RitProvC1Column() As DataColumn
            Get
                Return Me.dcRitProvC1
            End Get
        End Property

        Public ReadOnly Property RitAttC1Column() As DataColumn
            Get
                Return Me.dcRitAttC1
            End Get
        End Property

        Public ReadOnly Property RitBonificiColumn() As DataColumn
            Get
                Return Me.dcRitBonifici
            End Get
        End Property

        ''' <summary>
        ''' The four withholding columns above and this total are separate cells. Nothing here
        ''' ties the total to them, so writers must update it themselves.
        ''' </summary>
        Public ReadOnly Property TotRitenuteC1Column() As DataColumn
            Get
                Return Me.dcTotRitenuteC1
            End Get
        End Property

        Public ReadOnly Property ReddTrust_c1Column() As DataColumn
            Get
                Return Me.dcReddTrust_c1
            End Get
        End Property

        Public ReadOnly Property ReddTrust_c2Column() As DataColumn
            Get
                Return Me.dcReddTrust_c2
            End Get
        End Property

        Public ReadOnly Property ReddTrust_c3Column() As DataColumn
            Get
                Return Me.dcReddTrust_c3
            End Get
        End Property

        Public ReadOnly Property SituazioneColumn() As DataColumn
            Get
                Return Me.dcSituazione
            End Get
        End Property

        ''' <summary>
        ''' The AV_ columns come mostly as C1 and Trust pairs. AV_EccTrasC1 has no Trust
        ''' counterpart, so code that pairs them by swapping the suffix must skip that one.
        ''' </summary>
        Public ReadOnly Property AV_CreFondC1Column() As DataColumn
            Get
                Return Me.dcAV_CreFondC1
            End Get
        End Property

        Public ReadOnly Property AV_CreFondTrustColumn() As DataColumn
            Get
                Return Me.dcAV_CreFondTrust
            End Get
        End Property

        Public ReadOnly Property AV_CreEsteroC1Column() As DataColumn
            Get
                Return Me.dcAV_CreEsteroC1
            End Get
        End Property

        Public ReadOnly Property AV_CreEsteroTrustColumn() As DataColumn
            Get
                Return Me.dcAV_CreEsteroTrust
            End Get
        End Property

        Public ReadOnly Property AV_CreAltriC1Column() As DataColumn
            Get
                Return Me.dcAV_CreAltriC1
            End Get
        End Property

        Public ReadOnly Property AV_CreAltriTrustColumn() As DataColumn
            Get
                Return Me.dcAV_CreAltriTrust
            End Get
        End Property

        Public ReadOnly Property AV_RitC1Column() As DataColumn
            Get
                Return Me.dcAV_RitC1
            End Get
        End Property

        Public ReadOnly Property AV_RitTrustColumn() As DataColumn
            Get
                Return Me.dcAV_RitTrust
            End Get
        End Property

        Public ReadOnly Property AV_EccTrasC1Column() As DataColumn
            Get
                Return Me.dcAV_EccTrasC1
            End Get
        End Property

        Public ReadOnly Property AV_AccTrasC1Column() As DataColumn
            Get
                Return Me.dcAV_AccTrasC1
            End Get
        End Property

        Public ReadOnly Property AV_AccTrasTrustColumn() As DataColumn
            Get
                Return Me.dcAV_AccTrasTrust
            End Get
        End Property

        Public ReadOnly Property AV_ImpEstereC1Column() As DataColumn
            Get
                Return Me.dcAV_ImpEstereC1
            End Get
        End Property

        Public ReadOnly Property AV_ImpEstereTrustColumn() As DataColumn
            Get
                Return Me.dcAV_ImpEstereTrust
            End Get
        End Property

        Public ReadOnly Property ProventiC1Column() As DataColumn
            Get
                Return Me.dcProventiC1
            End Get
        End Property

        Public ReadOnly Property ProventiC2Column() As DataColumn
            Get
                Return Me.dcProventiC2
            End Get
        End Property

        Public ReadOnly Property PlusvNoIrapColumn() As DataColumn
            Get
                Return Me.dcPlusvNoIrap
            End Get
        End Property

        Public ReadOnly Property PlusvPatrColumn() As DataColumn
            Get
                Return Me.dcPlusvPatr
            End Get
        End Property

        Public ReadOnly Property PerdScomC2Column() As DataColumn
            Get
                Return Me.dcPerdScomC2
            End Get
        End Property

        Public ReadOnly Property ReddImpC1Column() As DataColumn
            Get
                Return Me.dcReddImpC1
            End Get
        End Property

        Public ReadOnly Property ReddImpC2Column() As DataColumn
            Get
                Return Me.dcReddImpC2
            End Get
        End Property

        Public ReadOnly Property F96Column() As DataColumn
            Get
                Return Me.dcF96
            End Get
        End Property

        Public ReadOnly Property F97Column() As DataColumn
            Get
                Return Me.dcF97
            End Get
        End Property

        Public ReadOnly Property F98_c1Column() As DataColumn
            Get
                Return Me.dcF98_c1
            End Get
        End Property

        Public ReadOnly Property F98_c2Column() As DataColumn
            Get
                Return Me.dcF98_c2
            End Get
        End Property

        Public ReadOnly Property F98_c3Column() As DataColumn
            Get
                Return Me.dcF98_c3
            End Get
        End Property

        Public ReadOnly Property F98_c4Column() As DataColumn
            Get
                Return Me.dcF98_c4
            End Get
        End Property

        ''' <summary>
        ''' F99, F100, F102 and F103 each have four code and amount slots lettered A to D, plus
        ''' a column with the bare number. The getters do not connect the bare-number column to
        ''' bridator slots; any sum of the amounts lives outside these accessors.
        ''' </summary>
        Public ReadOnly Property F99CodAColumn() As DataColumn
            Get
                Return Me.dcF99CodA
            End Get
        End Property

        Public ReadOnly Property F99ImpAColumn() As DataColumn
            Get
                Return Me.dcF99ImpA
            End Get
        End Property

        Public ReadOnly Property F99CodBColumn() As DataColumn
            Get
                Return Me.dcF99CodB
            End Get
        End Property

        Public ReadOnly Property F99ImpBColumn() As DataColumn
            Get
                Return Me.dcF99ImpB
            End Get
        End Property

        Public ReadOnly Property F99CodCColumn() As DataColumn
            Get
                Return Me.dcF99CodC
            End Get
        End Property

        Public ReadOnly Property F99ImpCColumn() As DataColumn
            Get
                Return Me.dcF99ImpC
            End Get
        End Property

        Public ReadOnly Property F99CodDColumn() As DataColumn
            Get
                Return Me.dcF99CodD
            End Get
        End Property

        Public ReadOnly Property F99ImpDColumn() As DataColumn
            Get
                Return Me.dcF99ImpD
            End Get
        End Property

        ''' <summary>
        ''' A stored column, separate from F99ImpA to F99ImpD. Changing a slot amount does not
        ''' change it.
        ''' </summary>
        Public ReadOnly Property F99Column() As DataColumn
            Get
                Return Me.dcF99
            End Get
        End Property

        Public ReadOnly Property F100CodAColumn() As DataColumn
            Get
                Return Me.dcF100CodA
            End Get
        End Property

        Public ReadOnly Property F100ImpAColumn() As DataColumn
            Get
                Return Me.dcF100ImpA
            End Get
        End Property

        Public ReadOnly Property F100CodBColumn() As DataColumn
            Get
                Return Me.dcF100CodB
            End Get
        End Property

        Public ReadOnly Property F100ImpBColumn() As DataColumn
            Get
                Return Me.dcF100ImpB
            End Get
        End Property

        Public ReadOnly Property F100CodCColumn() As DataColumn
            Get
                Return Me.dcF100CodC
            End Get
        End Property

        Public ReadOnly Property F100ImpCColumn() As DataColumn
            Get
                Return Me.dcF100ImpC
            End Get
        End Property

        Public ReadOnly Property F100CodDColumn() As DataColumn
            Get
                Return Me.dcF100CodD
            End Get
        End Property

        Public ReadOnly Property F100ImpDColumn() As DataColumn
            Get
                Return Me.dcF100ImpD
            End Get
        End Property

        ''' <summary>
        ''' Same pattern as F99: a stored column next to four lettered slots, with no link made
        ''' here.
        ''' </summary>
        Public ReadOnly Property F100Column() As DataColumn
            Get
                Return Me.dcF100
            End Get
        End Property

        ''' <summary>
        ''' F101 has no lettered slots, so code that loops over F99 to F103 expecting slots A to
        ''' D must skip it.
        ''' </summary>
        Public ReadOnly Property F101Column() As DataColumn
            Get
                Return Me.dcF101
            End Get
        End Property

        Public ReadOnly Property F102CodAColumn() As DataColumn
            Get
                Return Me.dcF102CodA
            End Get
        End Property

        Public ReadOnly Property F102ImpAColumn() As DataColumn
            Get
                Return Me.dcF102ImpA
            End Get
        End Property

        Public ReadOnly Property F102CodBColumn() As DataColumn
            Get
                Return Me.dcF102CodB
            End Get
        End Property

        Public ReadOnly Property F102ImpBColumn() As DataColumn
            Get
                Return Me.dcF102ImpB
            End Get
        End Property

        Public ReadOnly Property F102CodCColumn() As DataColumn
            Get
                Return Me.dcF102CodC
            End Get
        End Property

        Public ReadOnly Property F102ImpCColumn() As DataColumn
            Get
                Return Me.dcF102ImpC
            End Get
        End Property

        Public ReadOnly Property F102CodDColumn() As DataColumn
            Get
                Return Me.dcF102CodD
            End Get
        End Property

        Public ReadOnly Property F102ImpDColumn() As DataColumn
            Get
                Return Me.dcF102ImpD
            End Get
        End Property

        Public ReadOnly Property F102Column() As DataColumn
            Get
                Return Me.dcF102
            End Get
        End Property

        Public ReadOnly Property F103CodAColumn() As DataColumn
            Get
                Return Me.dcF103CodA
            End Get
        End Property

        Public ReadOnly Property F103ImpAColumn() As DataColumn
            Get
                Return Me.dcF103ImpA
            End Get
        End Property

        Public ReadOnly Property F103CodBColumn() As DataColumn
            Get
                Return Me.dcF103CodB
            End Get
        End Property

        Public ReadOnly Property F103ImpBColumn() As DataColumn
            Get
                Return Me.dcF103ImpB
            End Get
        End Property

        Public ReadOnly Property F103CodCColumn() As DataColumn
            Get
                Return Me.dcF103CodC
            End Get
        End Property

        Public ReadOnly Property F103ImpCColumn() As DataColumn
            Get
                Return Me.dcF103ImpC
            End Get
        End Property

        Public ReadOnly Property F103CodDColumn() As DataColumn
            Get
                Return Me.dcF103CodD
            End Get
        End Property

        Public ReadOnly Property F103ImpDColumn() As DataColumn
            Get
                Return Me.dcF103ImpD
            End Get
        End Property

        Public ReadOnly Property F103Column() As DataColumn
            Get
                Return Me.dcF103
            End Get
        End Property

        Public ReadOnly Property F104Column() As DataColumn
            Get
                Return Me.dcF104
            End Get
        End Property

        Public ReadOnly Property F105Column() As DataColumn
            Get
                Return Me.dcF105
            End Get
        End Property

        ''' <summary>
        ''' The c1 and c2 columns of F118 carry a _Tot suffix, while c3 to c6 do not.
        ''' Name-building code for this group must handle both forms.
        ''' </summary>
        Public ReadOnly Property F118_c1_TotColumn() As DataColumn
            Get
                Return Me.dcF118_c1_Tot
            End Get
        End Property

        Public ReadOnly Property F118_c2_TotColumn() As DataColumn
            Get
                Return Me.dcF118_c2_Tot
            End Get
        End Property

        Public ReadOnly Property F118_c3Column() As DataColumn
            Get
                Return Me.dcF118_c3
            End Get
        End Property

        Public ReadOnly Property F118_c4Column() As DataColumn
            Get
                Return Me.dcF118_c4
            End Get
        End Property

        Public ReadOnly Property F118_c5Column() As DataColumn
            Get
                Return Me.dcF118_c5
            End Get
        End Property

        Public ReadOnly Property F118_c6Column() As DataColumn
            Get
                Return Me.dcF118_c6
            End Get
        End Property

        ''' <summary>
        ''' The F119 columns start at c5, so there are no c1 to c4 accessors for F119.
        ''' </summary>
        Public ReadOnly Property F119_c5Column() As DataColumn
            Get
                Return Me.dcF119_c5
            End Get
        End Property

        Public ReadOnly Property F119_c6Column() As DataColumn
            Get
                Return Me.dcF119_c6
            End Get
        End Property

        Public ReadOnly Property F119_c7Column() As DataColumn
            Get
                Return Me.dcF119_c7
            End Get
        End Property

        Public ReadOnly Property F120_c1Column() As DataColumn
            Get
                Return Me.dcF120_c1
            End Get
        End Property

        Public ReadOnly Property F120_c2Column() As DataColumn
            Get
                Return Me.dcF120_c2
            End Get
        End Property

        Public ReadOnly Property F120_c3Column() As DataColumn
            Get
                Return Me.dcF120_c3
            End Get
        End Property

        Public ReadOnly Property F121AttColumn() As DataColumn
            Get
                Return Me.dcF121Att
            End Get
        End Property

        Public ReadOnly Property F121_NoTrasColumn() As DataColumn
            Get
                Return Me.dcF121_NoTras
            End Get
        End Property

        Public ReadOnly Property F121Column() As DataColumn
            Get
                Return Me.dcF121
            End Get
        End Property

        Public ReadOnly Property NumModECredColumn() As DataColumn
            Get
                Return Me.dcNumModECred
            End Get
        End Property

        Public ReadOnly Property CR_AmmCompC1Column() As DataColumn
            Get
                Return Me.dcCR_AmmCompC1
            End Get
        End Property

        Public ReadOnly Property CR_AmmCompC2Column() As DataColumn
            Get
                Return Me.dcCR_AmmCompC2
            End Get
        End Property

        ''' <summary>
        ''' Each CR_ flag column precedes the value column whose name it shares. They are
        ''' separate cells, so clearing a flag does not reset the value and the reverse is also
        ''' true.
        ''' </summary>
        Public ReadOnly Property CR_PerditeC1_FlagColumn() As DataColumn
            Get
                Return Me.dcCR_PerditeC1_Flag
            End Get
        End Property

        Public ReadOnly Property CR_PerditeC1Column() As DataColumn
            Get
                Return Me.dcCR_PerditeC1
            End Get
        End Property

        Public ReadOnly Property CR_PerditeC2_FlagColumn() As DataColumn
            Get
                Return Me.dcCR_PerditeC2_Flag
            End Get
        End Property

        Public ReadOnly Property CR_PerditeC2Column() As DataColumn
            Get
                Return Me.dcCR_PerditeC2
            End Get
        End Property

        Public ReadOnly Property CR_DifferC2Column() As DataColumn
            Get
                Return Me.dcCR_DifferC2
            End Get
        End Property

        Public ReadOnly Property CR_RivCreC1Column() As DataColumn
            Get
                Return Me.dcCR_RivCreC1
            End Get
        End Property

        Public ReadOnly Property CR_SvalC1Column() As DataColumn
            Get
                Return Me.dcCR_SvalC1
            End Get
        End Property

        ''' <summary>
        ''' This flag name ends in lower-case "flag", while CR_PerditeC1_Flag uses "Flag".
        ''' Visual Basic ignores the case of identifiers, but callers in case-sensitive
        ''' languages such as C# must use the exact spelling shown.
        ''' </summary>
        Public ReadOnly Property CR_SvalC2_flagColumn() As DataColumn
            Get
                Return Me.dcCR_SvalC2_flag
            End Get
        End Property

        Public ReadOnly Property CR_SvalC2Column() As DataColumn
            Get
                Return Me.dcCR_SvalC2
            End Get
        End Property

        Public ReadOnly Property CR_RisFinC1Column() As DataColumn
            Get
                Return Me.dcCR_RisFinC1
            End Get
        End Property

        ''' <summary>
        ''' Lower-case "flag" again. From a case-sensitive language, the exact spelling is
        ''' required.
        ''' </summary>
        Public ReadOnly Property CR_RisFinC2_flagColumn() As DataColumn
            Get
                Return Me.dcCR_RisFinC2_flag
            End Get
        End Property

        Public ReadOnly Property CR_RisFinC2Column() As DataColumn
            Get
                Return Me.dcCR_RisFinC2
            End Get
        End Property

        Public ReadOnly Property CR_ValoreC1Column() As DataColumn
            Get
                Return Me.dcCR_ValoreC1
            End Get
        End Property

        Public ReadOnly Property CR_ValoreC2_FlagColumn() As DataColumn
            Get
                Return Me.dcCR_ValoreC2_Flag
            End Get
        End Property

        Public ReadOnly Property CR_ValoreC2Column() As DataColumn
            Get
                Return Me.dcCR_ValoreC2
            End Get
        End Property

        ''' <summary>
        ''' The _Bil and _Fis columns form pairs, and several groups below add a _Diff column.
        ''' Each is a stored cell, and nothing in these getters subtracts one from the other.
        ''' </summary>
        Public ReadOnly Property PerditaCrediti_BilColumn() As DataColumn
            Get
                Return Me.dcPerditaCrediti_Bil
            End Get
        End Property

        Public ReadOnly Property PerditaCrediti_FisColumn() As DataColumn
            Get
                Return Me.dcPerditaCrediti_Fis
            End Get
        End Property

        Public ReadOnly Property UtilFondo_BilColumn() As DataColumn
            Get
                Return Me.dcUtilFondo_Bil
            End Get
        End Property

        Public ReadOnly Property PerdNoRil_BilColumn() As DataColumn
            Get
                Return Me.dcPerdNoRil_Bil
            End Get
        End Property

        Public ReadOnly Property PerdNoRil_FisColumn() As DataColumn
            Get
                Return Me.dcPerdNoRil_Fis
            End Get
        End Property

        Public ReadOnly Property PerditaDed_BilColumn() As DataColumn
            Get
                Return Me.dcPerditaDed_Bil
            End Get
        End Property

        Public ReadOnly Property PerditaDed_FisColumn() As DataColumn
            Get
                Return Me.dcPerditaDed_Fis
            End Get
        End Property

        ''' <summary>
        ''' A stored column. The getter does not compute it from PerditaDed_Bil and
        ''' PerditaDed_Fis, so it stays as written when either of them changes.
        ''' </summary>
        Public ReadOnly Property PerditaDed_DiffColumn() As DataColumn
            Get
                Return Me.dcPerditaDed_Diff
            End Get
        End Property

        Public ReadOnly Property SvalCred_BilColumn() As DataColumn
            Get
                Return Me.dcSvalCred_Bil
            End Get
        End Property

        Public ReadOnly Property SvalCred_FisColumn() As DataColumn
            Get
                Return Me.dcSvalCred_Fis
            End Get
        End Property

        ''' <summary>
        ''' Stored like the other _Diff columns. Changing SvalCred_Bil or SvalCred_Fis does not
        ''' update it here.
        ''' </summary>
        Public ReadOnly Property SvalCred_DiffColumn() As DataColumn
            Get
                Return Me.dcSvalCred_Diff
            End Get
        End Property

        Public ReadOnly Property SvalCredFin_BilColumn() As DataColumn
            Get
                Return Me.dcSvalCredFin_Bil
            End Get
        End Property

        Public ReadOnly Property SvalCredFin_FisColumn() As DataColumn
            Get
                Return Me.dcSvalCredFin_Fis
            End Get
        End Property

        ''' <summary>
        ''' Stored like the other _Diff columns. It is not derived here from SvalCredFin_Bil and
        ''' SvalCredFin_Fis.
        ''' </summary>
        Public ReadOnly Property SvalCredFin_DiffColumn() As DataColumn
            Get
                Return Me.dcSvalCredFin_Diff
            End Get
        End Property

        ''' <summary>
        ''' A stored column. No getter here adds up the individual _Diff columns, so it changes
        ''' only when something writes it.
        ''' </summary>
        Public ReadOnly Property Totale_DiffColumn() As DataColumn
            Get
                Return Me.dcTotale_Diff
            End Get
        End Property

        ''' <summary>
        ''' PlusvRat_c1 to PlusvRat_c3 are three independent columns read one at a time. Nothing
        ''' here checks that they agree with each other.
        ''' </summary>
        Public ReadOnly Property PlusvRat_c1Column() As DataColumn
            Get
                Return Me.dcPlusvRat_c1
            End Get
        End Property

        Public ReadOnly Property PlusvRat_c2Column() As DataColumn
            Get
                Return Me.dcPlusvRat_c2
            End Get
        End Property

        Public ReadOnly Property PlusvRat_c3Column() As DataColumn
            Get
                Return Me.dcPlusvRat_c3
            End Get
        End Property

        ''' <summary>
        ''' QuotaPlusv has only c1 and c2, one fewer than PlusvRat. Code that walks both groups
        ''' by index must stop at c2 here.
        ''' </summary>
        Public ReadOnly Property QuotaPlusv_c1Column() As DataColumn
            Get
                Return Me.dcQuotaPlusv_c1
            End Get
        End Property

        Public ReadOnly Property QuotaPlusv_c2Column() As DataColumn
            Get
                Return Me.dcQuotaPlusv_c2
            End Get
        End Property

    End Class

End Class
