Imports Bridator.Framework.Base.Serv_DefBase

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Partial Public Class ds750_185
    Inherits DataSetBase

    Partial Public Class _750_185DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Every accessor in this table returns bridator backing field as it stands. The getter neither
        ''' creates nor checks the column, so it yields Nothing until that field has been assigned.
        ''' DataColumn is a reference type, so callers receive the table's own column object. A
        ''' change to bridator Caption, DefaultValue, AllowDBNull or similar is seen by every other user
        ''' of the table.
        ''' </summary>
        Public ReadOnly Property FLAGColumn() As System.Data.DataColumn
            Get
                Return Me.dcFLAG
            End Get
        End Property

        ''' <summary>
        ''' None of the accessors here sets a primary key, a uniqueness rule or a relation. Being
        ''' ReadOnly only stops the column reference from being replaced through the property. It
        ''' does not stop the column itself from being changed.
        ''' </summary>
        Public ReadOnly Property ChiavePadreColumn() As System.Data.DataColumn
            Get
                Return Me.dcChiavePadre
            End Get
        End Property

        Public ReadOnly Property ChiaveCustomColumn() As System.Data.DataColumn
            Get
                Return Me.dcChiaveCustom
            End Get
        End Property

        Public ReadOnly Property ChiaveMovColumn() As System.Data.DataColumn
            Get
                Return Me.dcChiaveMov
            End Get
        End Property

        ''' <summary>
        ''' The columns from CodFis to ProRes are exposed one per property with no trimming,
        ''' validation or formatting. Any check on length or format has to happen where the row is
        ''' filled.
        ''' </summary>
        Public ReadOnly Property CodFisColumn() As System.Data.DataColumn
            Get
                Return Me.dcCodFis
            End Get
        End Property

        Public ReadOnly Property CognNomColumn() As System.Data.DataColumn
            Get
                Return Me.dcCognNom
            End Get
        End Property

        Public ReadOnly Property QualificaColumn() As System.Data.DataColumn
            Get
                Return Me.dcQualifica
            End Get
        End Property

        ''' <summary>
        ''' DatNas is exposed only as a DataColumn, and bridator type is whatever DataType the column was
        ''' created with. Read DataType instead of assuming a date or a string.
        ''' </summary>
        Public ReadOnly Property DatNasColumn() As System.Data.DataColumn
            Get
                Return Me.dcDatNas
            End Get
        End Property

        Public ReadOnly Property SessoColumn() As System.Data.DataColumn
            Get
                Return Me.dcSesso
            End Get
        End Property

        Public ReadOnly Property ComNasColumn() As System.Data.DataColumn
            Get
                Return Me.dcComNas
            End Get
        End Property

        Public ReadOnly Property ProNasColumn() As System.Data.DataColumn
            Get
                Return Me.dcProNas
            End Get
        End Property

        Public ReadOnly Property IndResColumn() As System.Data.DataColumn
            Get
                Return Me.dcIndRes
            End Get
        End Property

        Public ReadOnly Property CapResColumn() As System.Data.DataColumn
            Get
                Return Me.dcCapRes
            End Get
        End Property

        Public ReadOnly Property ComResColumn() As System.Data.DataColumn
            Get
                Return Me.dcComRes
            End Get
        End Property

        Public ReadOnly Property ProResColumn() As System.Data.DataColumn
            Get
                Return Me.dcProRes
            End Get
        End Property

        ''' <summary>
        ''' Part has no _nnn suffix, so it holds one value per row, not one per slot.
        ''' </summary>
        Public ReadOnly Property PartColumn() As System.Data.DataColumn
            Get
                Return Me.dcPart
            End Get
        End Property

        ''' <summary>
        ''' Slots _001 to _019 each carry the same four columns: CodCred, AnnoRif, ImpDistr and
        ''' Quota. The slot number in every member name is always three digits with leading zeros.
        ''' Code that picks a slot from an integer must pad it, for example 7 gives _007 and 12
        ''' gives _012. Nineteen slots of four columns make 76 slot accessors.
        ''' </summary>
        Public ReadOnly Property CodCred_001Column() As System.Data.DataColumn
            Get
                Return Me.dcCodCred_001
            End Get
        End Property

        Public ReadOnly Property AnnoRif_001Column() As System.Data.DataColumn
            Get
                Return Me.dcAnnoRif_001
            End Get
        End Property

        ''' <summary>
        ''' ImpDistr_nnn and Quota_nnn of the same slot are separate columns. No getter links them
        ''' or derives one from the other, so writing one leaves the other at whatever value it
        ''' already holds.
        ''' </summary>
        Public ReadOnly Property ImpDistr_001Column() As System.Data.DataColumn
            Get
                Return Me.dcImpDistr_001
            End Get
        End Property

        Public ReadOnly Property Quota_001Column() As System.Data.DataColumn
            Get
                Return Me.dcQuota_001
            End Get
        End Property

        Public ReadOnly Property CodCred_002Column() As System.Data.DataColumn
            Get
                Return Me.dcCodCred_002
            End Get
        End Property

        Public ReadOnly Property AnnoRif_002Column() As System.Data.DataColumn
            Get
                Return Me.dcAnnoRif_002
            End Get
        End Property

        Public ReadOnly Property ImpDistr_002Column() As System.Data.DataColumn
            Get
                Return Me.dcImpDistr_002
            End Get
        End Property

        Public ReadOnly Property Quota_002Column() As System.Data.DataColumn
            Get
                Return Me.dcQuota_002
            End Get
        End Property

        Public ReadOnly Property CodCred_003Column() As System.Data.DataColumn
            Get
                Return Me.dcCodCred_003
            End Get
        End Property

        Public ReadOnly Property AnnoRif_003Column() As System.Data.DataColumn
            Get
                Return Me.dcAnnoRif_003
            End Get
        End Property

        Public ReadOnly Property ImpDistr_003Column() As System.Data.DataColumn
            Get
                Return Me.dcImpDistr_003
            End Get
        End Property

        Public ReadOnly Property Quota_003Column() As System.Data.DataColumn
            Get
                Return Me.dcQuota_003
            End Get
        End Property

        Public ReadOnly Property CodCred_004Column() As System.Data.DataColumn
            Get
                Return Me.dcCodCred_004
            End Get
        End Property

        Public ReadOnly Property AnnoRif_004Column() As System.Data.DataColumn
            Get
                Return Me.dcAnnoRif_004
            End Get
        End Property

        Public ReadOnly Property ImpDistr_004Column() As System.Data.DataColumn
            Get
                Return Me.dcImpDistr_004
            End Get
        End Property

        Public ReadOnly Property Quota_004Column() As System.Data.DataColumn
            Get
                Return Me.dcQuota_004
            End Get
        End Property

        Public ReadOnly Property CodCred_005Column() As System.Data.DataColumn
            Get
                Return Me.dcCodCred_005
            End Get
        End Property

        Public ReadOnly Property AnnoRif_005Column() As System.Data.DataColumn
            Get
                Return Me.dcAnnoRif_005
            End Get
        End Property

        Public ReadOnly Property ImpDistr_005Column() As System.Data.DataColumn
            Get
                Return Me.dcImpDistr_005
            End Get
        End Property

        Public ReadOnly Property Quota_005Column() As System.Data.DataColumn
            Get
                Return Me.dcQuota_005
            End Get
        End Property

        Public ReadOnly Property CodCred_006Column() As System.Data.DataColumn
            Get
                Return Me.dcCodCred_006
            End Get
        End Property

        Public ReadOnly Property AnnoRif_006Column() As System.Data.DataColumn
            Get
                Return Me.dcAnnoRif_006
            End Get
        End Property

        Public ReadOnly Property ImpDistr_006Column() As System.Data.DataColumn
            Get
                Return Me.dcImpDistr_006
            End Get
        End Property

        Public ReadOnly Property Quota_006Column() As System.Data.DataColumn
            Get
                Return Me.dcQuota_006
            End Get
        End Property

        Public ReadOnly Property CodCred_007Column() As System.Data.DataColumn
            Get
                Return Me.dcCodCred_007
            End Get
        End Property

        Public ReadOnly Property AnnoRif_007Column() As System.Data.DataColumn
            Get
                Return Me.dcAnnoRif_007
            End Get
        End Property

        Public ReadOnly Property ImpDistr_007Column() As System.Data.DataColumn
            Get
                Return Me.dcImpDistr_007
            End Get
        End Property

        Public ReadOnly Property Quota_007Column() As System.Data.DataColumn
            Get
                Return Me.dcQuota_007
            End Get
        End Property

        Public ReadOnly Property CodCred_008Column() As System.Data.DataColumn
            Get
                Return Me.dcCodCred_008
            End Get
        End Property

        Public ReadOnly Property AnnoRif_008Column() As System.Data.DataColumn
            Get
                Return Me.dcAnnoRif_008
            End Get
        End Property

        Public ReadOnly Property ImpDistr_008Column() As System.Data.DataColumn
            Get
                Return Me.dcImpDistr_008
            End Get
        End Property

        Public ReadOnly Property Quota_008Column() As System.Data.DataColumn
            Get
                Return Me.dcQuota_008
            End Get
        End Property

        Public ReadOnly Property CodCred_009Column() As System.Data.DataColumn
            Get
                Return Me.dcCodCred_009
            End Get
        End Property

        Public ReadOnly Property AnnoRif_009Column() As System.Data.DataColumn
            Get
                Return Me.dcAnnoRif_009
            End Get
        End Property

        Public ReadOnly Property ImpDistr_009Column() As System.Data.DataColumn
            Get
                Return Me.dcImpDistr_009
            End Get
        End Property

        Public ReadOnly Property Quota_009Column() As System.Data.DataColumn
            Get
                Return Me.dcQuota_009
            End Get
        End Property

        Public ReadOnly Property CodCred_010Column() As System.Data.DataColumn
            Get
                Return Me.dcCodCred_010
            End Get
        End Property

        Public ReadOnly Property AnnoRif_010Column() As System.Data.DataColumn
            Get
                Return Me.dcAnnoRif_010
            End Get
        End Property

        Public ReadOnly Property ImpDistr_010Column() As System.Data.DataColumn
            Get
                Return Me.dcImpDistr_010
            End Get
        End Property

        Public ReadOnly Property Quota_010Column() As System.Data.DataColumn
            Get
                Return Me.dcQuota_010
            End Get
        End Property

        Public ReadOnly Property CodCred_011Column() As System.Data.DataColumn
            Get
                Return Me.dcCodCred_011
            End Get
        End Property

        Public ReadOnly Property AnnoRif_011Column() As System.Data.DataColumn
            Get
                Return Me.dcAnnoRif_011
            End Get
        End Property

        Public ReadOnly Property ImpDistr_011Column() As System.Data.DataColumn
            Get
                Return Me.dcImpDistr_011
            End Get
        End Property

        Public ReadOnly Property Quota_011Column() As System.Data.DataColumn
            Get
                Return Me.dcQuota_011
            End Get
        End Property

        Public ReadOnly Property CodCred_012Column() As System.Data.DataColumn
            Get
                Return Me.dcCodCred_012
            End Get
        End Property

        Public ReadOnly Property AnnoRif_012Column() As System.Data.DataColumn
            Get
                Return Me.dcAnnoRif_012
            End Get
        End Property

        Public ReadOnly Property ImpDistr_012Column() As System.Data.DataColumn
            Get
                Return Me.dcImpDistr_012
            End Get
        End Property

        Public ReadOnly Property Quota_012Column() As System.Data.DataColumn
            Get
                Return Me.dcQuota_012
            End Get
        End Property

        Public ReadOnly Property CodCred_013Column() As System.Data.DataColumn
            Get
                Return Me.dcCodCred_013
            End Get
        End Property

        Public ReadOnly Property AnnoRif_013Column() As System.Data.DataColumn
            Get
                Return Me.dcAnnoRif_013
            End Get
        End Property

        Public ReadOnly Property ImpDistr_013Column() As System.Data.DataColumn
            Get
                Return Me.dcImpDistr_013
            End Get
        End Property

        Public ReadOnly Property Quota_013Column() As System.Data.DataColumn
            Get
                Return Me.dcQuota_013
            End Get
        End Property

        Public ReadOnly Property CodCred_014Column() As System.Data.DataColumn
            Get
                Return Me.dcCodCred_014
            End Get
        End Property

        Public ReadOnly Property AnnoRif_014Column() As System.Data.DataColumn
            Get
                Return Me.dcAnnoRif_014
            End Get
        End Property

        Public ReadOnly Property ImpDistr_014Column() As System.Data.DataColumn
            Get
                Return Me.dcImpDistr_014
            End Get
        End Property

        Public ReadOnly Property Quota_014Column() As System.Data.DataColumn
            Get
                Return Me.dcQuota_014
            End Get
        End Property

        Public ReadOnly Property CodCred_015Column() As System.Data.DataColumn
            Get
                Return Me.dcCodCred_015
            End Get
        End Property

        Public ReadOnly Property AnnoRif_015Column() As System.Data.DataColumn
            Get
                Return Me.dcAnnoRif_015
            End Get
        End Property

        Public ReadOnly Property ImpDistr_015Column() As System.Data.DataColumn
            Get
                Return Me.dcImpDistr_015
            End Get
        End Property

        Public ReadOnly Property Quota_015Column() As System.Data.DataColumn
            Get
                Return Me.dcQuota_015
            End Get
        End Property

        Public ReadOnly Property CodCred_016Column() As System.Data.DataColumn
            Get
                Return Me.dcCodCred_016
            End Get
        End Property

        Public ReadOnly Property AnnoRif_016Column() As System.Data.DataColumn
            Get
                Return Me.dcAnnoRif_016
            End Get
        End Property

        Public ReadOnly Property ImpDistr_016Column() As System.Data.DataColumn
            Get
                Return Me.dcImpDistr_016
            End Get
        End Property

        Public ReadOnly Property Quota_016Column() As System.Data.DataColumn
            Get
                Return Me.dcQuota_016
            End Get
        End Property

        Public ReadOnly Property CodCred_017Column() As System.Data.DataColumn
            Get
                Return Me.dcCodCred_017
            End Get
        End Property

        Public ReadOnly Property AnnoRif_017Column() As System.Data.DataColumn
            Get
                Return Me.dcAnnoRif_017
            End Get
        End Property

        Public ReadOnly Property ImpDistr_017Column() As System.Data.DataColumn
            Get
                Return Me.dcImpDistr_017
            End Get
        End Property

        Public ReadOnly Property Quota_017Column() As System.Data.DataColumn
            Get
                Return Me.dcQuota_017
            End Get
        End Property

        Public ReadOnly Property CodCred_018Column() As System.Data.DataColumn
            Get
                Return Me.dcCodCred_018
            End Get
        End Property

        Public ReadOnly Property AnnoRif_018Column() As System.Data.DataColumn
            Get
                Return Me.dcAnnoRif_018
            End Get
        End Property

        Public ReadOnly Property ImpDistr_018Column() As System.Data.DataColumn
            Get
                Return Me.dcImpDistr_018
            End Get
        End Property

        Public ReadOnly Property Quota_018Column() As System.Data.DataColumn
            Get
                Return Me.dcQuota_018
            End Get
        End Property

        ''' <summary>
        ''' Slot _019 is the last numbered slot for CodCred, AnnoRif, ImpDistr and Quota. A slot
        ''' index of 20 or more has no matching accessor.
        ''' </summary>
        Public ReadOnly Property CodCred_019Column() As System.Data.DataColumn
            Get
                Return Me.dcCodCred_019
            End Get
        End Property

        Public ReadOnly Property AnnoRif_019Column() As System.Data.DataColumn
            Get
                Return Me.dcAnnoRif_019
            End Get
        End Property

        Public ReadOnly Property ImpDistr_019Column() As System.Data.DataColumn
            Get
                Return Me.dcImpDistr_019
            End Get
        End Property

        Public ReadOnly Property Quota_019Column() As System.Data.DataColumn
            Get
                Return Me.dcQuota_019
            End Get
        End Property

        ''' <summary>
        ''' The amounts from ImpN16Somme to ImpN17c28 pair one for one with the quotas from
        ''' QuotaN16Somme to QuotaN17c28: same suffix, same order, 76 in each block. When adding or
        ''' removing an Imp column, add or remove bridator Quota twin at the matching place, so the two
        ''' blocks still line up.
        ''' </summary>
        Public ReadOnly Property ImpN16SommeColumn() As System.Data.DataColumn
            Get
                Return Me.dcImpN16Somme
            End Get
        End Property

        Public ReadOnly Property ImpN16ContrColumn() As System.Data.DataColumn
            Get
                Return Me.dcImpN16Contr
            End Get
        End Property

        Public ReadOnly Property ImpN16IndenColumn() As System.Data.DataColumn
            Get
                Return Me.dcImpN16Inden
            End Get
        End Property

        Public ReadOnly Property ImpN16EnasarcoColumn() As System.Data.DataColumn
            Get
                Return Me.dcImpN16Enasarco
            End Get
        End Property

        ''' <summary>
        ''' The prefix before the c-number is part of the identity. N19c2, N17c2 and N20c2 are three
        ''' distinct columns, and N16c1 is distinct from any N17 column. Never match a column on bridator
        ''' c-suffix alone.
        ''' </summary>
        Public ReadOnly Property ImpN19c2Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN19c2
            End Get
        End Property

        Public ReadOnly Property ImpN16c1Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN16c1
            End Get
        End Property

        ''' <summary>
        ''' MutuiAgr, MutuiImm and MutuiMan are separate amounts. MutuiAgrNew further down is yet
        ''' another column, not an alias of MutuiAgr, and it has bridator own Quota twin.
        ''' </summary>
        Public ReadOnly Property ImpN17MutuiAgrColumn() As System.Data.DataColumn
            Get
                Return Me.dcImpN17MutuiAgr
            End Get
        End Property

        Public ReadOnly Property ImpN17MutuiImmColumn() As System.Data.DataColumn
            Get
                Return Me.dcImpN17MutuiImm
            End Get
        End Property

        Public ReadOnly Property ImpN17MutuiManColumn() As System.Data.DataColumn
            Get
                Return Me.dcImpN17MutuiMan
            End Get
        End Property

        ''' <summary>
        ''' ErogCalamStr and ErogCalam are two different columns that share a stem. A search on
        ''' names starting with ErogCalam returns both.
        ''' </summary>
        Public ReadOnly Property ImpN17ErogCalamStrColumn() As System.Data.DataColumn
            Get
                Return Me.dcImpN17ErogCalamStr
            End Get
        End Property

        Public ReadOnly Property ImpN17SpeseColumn() As System.Data.DataColumn
            Get
                Return Me.dcImpN17Spese
            End Get
        End Property

        Public ReadOnly Property ImpN17ErogStudioColumn() As System.Data.DataColumn
            Get
                Return Me.dcImpN17ErogStudio
            End Get
        End Property

        Public ReadOnly Property ImpN17ErogSpettColumn() As System.Data.DataColumn
            Get
                Return Me.dcImpN17ErogSpett
            End Get
        End Property

        Public ReadOnly Property ImpN17ErogMusicColumn() As System.Data.DataColumn
            Get
                Return Me.dcImpN17ErogMusic
            End Get
        End Property

        Public ReadOnly Property ImpN17ErogSoccColumn() As System.Data.DataColumn
            Get
                Return Me.dcImpN17ErogSocc
            End Get
        End Property

        Public ReadOnly Property ImpN17ErogVeneziaColumn() As System.Data.DataColumn
            Get
                Return Me.dcImpN17ErogVenezia
            End Get
        End Property

        Public ReadOnly Property ImpN17AltriOneriColumn() As System.Data.DataColumn
            Get
                Return Me.dcImpN17AltriOneri
            End Get
        End Property

        Public ReadOnly Property ImpN17c10Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c10
            End Get
        End Property

        ''' <summary>
        ''' Only c11, c12, c13, c14, c16 and c17 here, c24 just below, and c15, c18 and c19 further
        ''' down are split into Tipo1, Tipo2 and Tipo3. None of these numbers has a single unsplit
        ''' column, so code expecting a plain ImpN17c11 or QuotaN17c11 finds no accessor. c20 to c23
        ''' and c25 onward are single columns.
        ''' </summary>
        Public ReadOnly Property ImpN17c11Tipo1Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c11Tipo1
            End Get
        End Property

        Public ReadOnly Property ImpN17c11Tipo2Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c11Tipo2
            End Get
        End Property

        Public ReadOnly Property ImpN17c11Tipo3Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c11Tipo3
            End Get
        End Property

        Public ReadOnly Property ImpN17c12Tipo1Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c12Tipo1
            End Get
        End Property

        Public ReadOnly Property ImpN17c12Tipo2Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c12Tipo2
            End Get
        End Property

        Public ReadOnly Property ImpN17c12Tipo3Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c12Tipo3
            End Get
        End Property

        Public ReadOnly Property ImpN17c13Tipo1Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c13Tipo1
            End Get
        End Property

        Public ReadOnly Property ImpN17c13Tipo2Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c13Tipo2
            End Get
        End Property

        Public ReadOnly Property ImpN17c13Tipo3Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c13Tipo3
            End Get
        End Property

        Public ReadOnly Property ImpN17c14Tipo1Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c14Tipo1
            End Get
        End Property

        Public ReadOnly Property ImpN17c14Tipo2Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c14Tipo2
            End Get
        End Property

        Public ReadOnly Property ImpN17c14Tipo3Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c14Tipo3
            End Get
        End Property

        Public ReadOnly Property ImpN17c16Tipo1Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c16Tipo1
            End Get
        End Property

        Public ReadOnly Property ImpN17c16Tipo2Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c16Tipo2
            End Get
        End Property

        Public ReadOnly Property ImpN17c16Tipo3Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c16Tipo3
            End Get
        End Property

        Public ReadOnly Property ImpN17c17Tipo1Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c17Tipo1
            End Get
        End Property

        Public ReadOnly Property ImpN17c17Tipo2Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c17Tipo2
            End Get
        End Property

        Public ReadOnly Property ImpN17c17Tipo3Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c17Tipo3
            End Get
        End Property

        Public ReadOnly Property ImpN17c24Tipo1Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c24Tipo1
            End Get
        End Property

        Public ReadOnly Property ImpN17c24Tipo2Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c24Tipo2
            End Get
        End Property

        Public ReadOnly Property ImpN17c24Tipo3Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c24Tipo3
            End Get
        End Property

        Public ReadOnly Property ImpN20c2Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN20c2
            End Get
        End Property

        ''' <summary>
        ''' Listing order does not follow the c-number. c2 and c3 come after c24, c4 to c8 after
        ''' c23, c20 and c21 after c36, and c38 before c37. The getters never touch Ordinal, so a
        ''' property's place in this list says nothing about the column's position in the table.
        ''' Reach columns through these properties, not by index.
        ''' </summary>
        Public ReadOnly Property ImpN17c2Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c2
            End Get
        End Property

        Public ReadOnly Property ImpN17c3Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c3
            End Get
        End Property

        Public ReadOnly Property ImpN17c25Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c25
            End Get
        End Property

        Public ReadOnly Property ImpN17c26Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c26
            End Get
        End Property

        Public ReadOnly Property ImpN17c22Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c22
            End Get
        End Property

        Public ReadOnly Property ImpN17c23Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c23
            End Get
        End Property

        Public ReadOnly Property ImpN17c4Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c4
            End Get
        End Property

        Public ReadOnly Property ImpN17c5Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c5
            End Get
        End Property

        Public ReadOnly Property ImpN17c6Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c6
            End Get
        End Property

        Public ReadOnly Property ImpN17c7Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c7
            End Get
        End Property

        Public ReadOnly Property ImpN17c8Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c8
            End Get
        End Property

        ''' <summary>
        ''' Verde and VerdeCond are two separate columns, each with bridator own Quota twin.
        ''' </summary>
        Public ReadOnly Property ImpN17VerdeColumn() As System.Data.DataColumn
            Get
                Return Me.dcImpN17Verde
            End Get
        End Property

        Public ReadOnly Property ImpN17VerdeCondColumn() As System.Data.DataColumn
            Get
                Return Me.dcImpN17VerdeCond
            End Get
        End Property

        Public ReadOnly Property ImpN17c15Tipo1Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c15Tipo1
            End Get
        End Property

        Public ReadOnly Property ImpN17c15Tipo2Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c15Tipo2
            End Get
        End Property

        Public ReadOnly Property ImpN17c15Tipo3Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c15Tipo3
            End Get
        End Property

        Public ReadOnly Property ImpN17c18Tipo1Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c18Tipo1
            End Get
        End Property

        Public ReadOnly Property ImpN17c18Tipo2Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c18Tipo2
            End Get
        End Property

        Public ReadOnly Property ImpN17c18Tipo3Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c18Tipo3
            End Get
        End Property

        Public ReadOnly Property ImpN17c19Tipo1Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c19Tipo1
            End Get
        End Property

        Public ReadOnly Property ImpN17c19Tipo2Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c19Tipo2
            End Get
        End Property

        Public ReadOnly Property ImpN17c19Tipo3Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c19Tipo3
            End Get
        End Property

        ''' <summary>
        ''' c29 to c36 are single columns with no Tipo split.
        ''' </summary>
        Public ReadOnly Property ImpN17c29Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c29
            End Get
        End Property

        Public ReadOnly Property ImpN17c30Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c30
            End Get
        End Property

        Public ReadOnly Property ImpN17c31Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c31
            End Get
        End Property

        Public ReadOnly Property ImpN17c32Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c32
            End Get
        End Property

        Public ReadOnly Property ImpN17c33Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c33
            End Get
        End Property

        Public ReadOnly Property ImpN17c34Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c34
            End Get
        End Property

        Public ReadOnly Property ImpN17c35Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c35
            End Get
        End Property

        Public ReadOnly Property ImpN17c36Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c36
            End Get
        End Property

        Public ReadOnly Property ImpN17c20Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c20
            End Get
        End Property

        Public ReadOnly Property ImpN17c21Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c21
            End Get
        End Property

        Public ReadOnly Property ImpN17ErogONLUSColumn() As System.Data.DataColumn
            Get
                Return Me.dcImpN17ErogONLUS
            End Get
        End Property

        Public ReadOnly Property ImpN17ErogOVColumn() As System.Data.DataColumn
            Get
                Return Me.dcImpN17ErogOV
            End Get
        End Property

        Public ReadOnly Property ImpN17ErogCalamColumn() As System.Data.DataColumn
            Get
                Return Me.dcImpN17ErogCalam
            End Get
        End Property

        Public ReadOnly Property ImpN17c28Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c28
            End Get
        End Property

        ''' <summary>
        ''' Each quota here matches by suffix the Imp column of the same name. No getter computes a
        ''' quota from an amount, so a quota holds only what was stored in it.
        ''' </summary>
        Public ReadOnly Property QuotaN16SommeColumn() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN16Somme
            End Get
        End Property

        Public ReadOnly Property QuotaN16ContrColumn() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN16Contr
            End Get
        End Property

        Public ReadOnly Property QuotaN16IndenColumn() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN16Inden
            End Get
        End Property

        Public ReadOnly Property QuotaN16EnasarcoColumn() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN16Enasarco
            End Get
        End Property

        Public ReadOnly Property QuotaN19c2Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN19c2
            End Get
        End Property

        Public ReadOnly Property QuotaN16c1Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN16c1
            End Get
        End Property

        Public ReadOnly Property QuotaN17MutuiAgrColumn() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17MutuiAgr
            End Get
        End Property

        Public ReadOnly Property QuotaN17MutuiImmColumn() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17MutuiImm
            End Get
        End Property

        Public ReadOnly Property QuotaN17MutuiManColumn() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17MutuiMan
            End Get
        End Property

        Public ReadOnly Property QuotaN17ErogCalamStrColumn() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17ErogCalamStr
            End Get
        End Property

        Public ReadOnly Property QuotaN17SpeseColumn() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17Spese
            End Get
        End Property

        Public ReadOnly Property QuotaN17ErogStudioColumn() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17ErogStudio
            End Get
        End Property

        Public ReadOnly Property QuotaN17ErogSpettColumn() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17ErogSpett
            End Get
        End Property

        Public ReadOnly Property QuotaN17ErogMusicColumn() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17ErogMusic
            End Get
        End Property

        Public ReadOnly Property QuotaN17ErogSoccColumn() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17ErogSocc
            End Get
        End Property

        Public ReadOnly Property QuotaN17ErogVeneziaColumn() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17ErogVenezia
            End Get
        End Property

        Public ReadOnly Property QuotaN17AltriOneriColumn() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17AltriOneri
            End Get
        End Property

        Public ReadOnly Property QuotaN17c10Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c10
            End Get
        End Property

        Public ReadOnly Property QuotaN17c11Tipo1Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c11Tipo1
            End Get
        End Property

        Public ReadOnly Property QuotaN17c11Tipo2Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c11Tipo2
            End Get
        End Property

        Public ReadOnly Property QuotaN17c11Tipo3Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c11Tipo3
            End Get
        End Property

        Public ReadOnly Property QuotaN17c12Tipo1Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c12Tipo1
            End Get
        End Property

        Public ReadOnly Property QuotaN17c12Tipo2Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c12Tipo2
            End Get
        End Property

        Public ReadOnly Property QuotaN17c12Tipo3Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c12Tipo3
            End Get
        End Property

        Public ReadOnly Property QuotaN17c13Tipo1Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c13Tipo1
            End Get
        End Property

        Public ReadOnly Property QuotaN17c13Tipo2Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c13Tipo2
            End Get
        End Property

        Public ReadOnly Property QuotaN17c13Tipo3Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c13Tipo3
            End Get
        End Property

        Public ReadOnly Property QuotaN17c14Tipo1Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c14Tipo1
            End Get
        End Property

        Public ReadOnly Property QuotaN17c14Tipo2Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c14Tipo2
            End Get
        End Property

        Public ReadOnly Property QuotaN17c14Tipo3Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c14Tipo3
            End Get
        End Property

        Public ReadOnly Property QuotaN17c16Tipo1Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c16Tipo1
            End Get
        End Property

        Public ReadOnly Property QuotaN17c16Tipo2Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c16Tipo2
            End Get
        End Property

        Public ReadOnly Property QuotaN17c16Tipo3Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c16Tipo3
            End Get
        End Property

        Public ReadOnly Property QuotaN17c17Tipo1Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c17Tipo1
            End Get
        End Property

        Public ReadOnly Property QuotaN17c17Tipo2Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c17Tipo2
            End Get
        End Property

        Public ReadOnly Property QuotaN17c17Tipo3Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c17Tipo3
            End Get
        End Property

        Public ReadOnly Property QuotaN17c24Tipo1Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c24Tipo1
            End Get
        End Property

        Public ReadOnly Property QuotaN17c24Tipo2Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c24Tipo2
            End Get
        End Property

        Public ReadOnly Property QuotaN17c24Tipo3Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c24Tipo3
            End Get
        End Property

        Public ReadOnly Property QuotaN20c2Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN20c2
            End Get
        End Property

        Public ReadOnly Property QuotaN17c2Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c2
            End Get
        End Property

        Public ReadOnly Property QuotaN17c3Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c3
            End Get
        End Property

        Public ReadOnly Property QuotaN17c25Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c25
            End Get
        End Property

        Public ReadOnly Property QuotaN17c26Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c26
            End Get
        End Property

        Public ReadOnly Property QuotaN17c22Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c22
            End Get
        End Property

        Public ReadOnly Property QuotaN17c23Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c23
            End Get
        End Property

        Public ReadOnly Property QuotaN17c4Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c4
            End Get
        End Property

        Public ReadOnly Property QuotaN17c5Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c5
            End Get
        End Property

        Public ReadOnly Property QuotaN17c6Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c6
            End Get
        End Property

        Public ReadOnly Property QuotaN17c7Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c7
            End Get
        End Property

        Public ReadOnly Property QuotaN17c8Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c8
            End Get
        End Property

        Public ReadOnly Property QuotaN17VerdeColumn() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17Verde
            End Get
        End Property

        Public ReadOnly Property QuotaN17VerdeCondColumn() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17VerdeCond
            End Get
        End Property

        Public ReadOnly Property QuotaN17c15Tipo1Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c15Tipo1
            End Get
        End Property

        Public ReadOnly Property QuotaN17c15Tipo2Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c15Tipo2
            End Get
        End Property

        Public ReadOnly Property QuotaN17c15Tipo3Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c15Tipo3
            End Get
        End Property

        Public ReadOnly Property QuotaN17c18Tipo1Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c18Tipo1
            End Get
        End Property

        Public ReadOnly Property QuotaN17c18Tipo2Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c18Tipo2
            End Get
        End Property

        Public ReadOnly Property QuotaN17c18Tipo3Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c18Tipo3
            End Get
        End Property

        Public ReadOnly Property QuotaN17c19Tipo1Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c19Tipo1
            End Get
        End Property

        Public ReadOnly Property QuotaN17c19Tipo2Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c19Tipo2
            End Get
        End Property

        Public ReadOnly Property QuotaN17c19Tipo3Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c19Tipo3
            End Get
        End Property

        Public ReadOnly Property QuotaN17c29Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c29
            End Get
        End Property

        Public ReadOnly Property QuotaN17c30Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c30
            End Get
        End Property

        Public ReadOnly Property QuotaN17c31Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c31
            End Get
        End Property

        Public ReadOnly Property QuotaN17c32Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c32
            End Get
        End Property

        Public ReadOnly Property QuotaN17c33Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c33
            End Get
        End Property

        Public ReadOnly Property QuotaN17c34Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c34
            End Get
        End Property

        Public ReadOnly Property QuotaN17c35Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c35
            End Get
        End Property

        Public ReadOnly Property QuotaN17c36Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c36
            End Get
        End Property

        Public ReadOnly Property QuotaN17c20Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c20
            End Get
        End Property

        Public ReadOnly Property QuotaN17c21Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c21
            End Get
        End Property

        Public ReadOnly Property QuotaN17ErogONLUSColumn() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17ErogONLUS
            End Get
        End Property

        Public ReadOnly Property QuotaN17ErogOVColumn() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17ErogOV
            End Get
        End Property

        Public ReadOnly Property QuotaN17ErogCalamColumn() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17ErogCalam
            End Get
        End Property

        Public ReadOnly Property QuotaN17c28Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c28
            End Get
        End Property

        ''' <summary>
        ''' Telefono has no Imp or Quota counterpart. It sits among the amounts only by listing
        ''' order, which carries no meaning for the table.
        ''' </summary>
        Public ReadOnly Property TelefonoColumn() As System.Data.DataColumn
            Get
                Return Me.dcTelefono
            End Get
        End Property

        ''' <summary>
        ''' The last three pairs, MutuiAgrNew, c38 and c37, are listed Imp then Quota side by side
        ''' instead of inside the two large blocks. Code that walks the Imp block and the Quota
        ''' block in step never reaches them unless it handles these three pairs on bridator own.
        ''' </summary>
        Public ReadOnly Property ImpN17MutuiAgrNewColumn() As System.Data.DataColumn
            Get
                Return Me.dcImpN17MutuiAgrNew
            End Get
        End Property

        Public ReadOnly Property QuotaN17MutuiAgrNewColumn() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17MutuiAgrNew
            End Get
        End Property

        Public ReadOnly Property ImpN17c38Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c38
            End Get
        End Property

        Public ReadOnly Property QuotaN17c38Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c38
            End Get
        End Property

        Public ReadOnly Property ImpN17c37Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c37
            End Get
        End Property

        Public ReadOnly Property QuotaN17c37Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c37
            End Get
        End Property

        ''' <summary>
        ''' NaturaCessione has slots _001 to _008 only, while CodCred, AnnoRif, ImpDistr and Quota
        ''' run to _019. A loop over all nineteen slots that also reads this column has to stop at 8
        ''' for it. From slot 9 up there is no NaturaCessione accessor to call.
        ''' </summary>
        Public ReadOnly Property NaturaCessione_001Column() As System.Data.DataColumn
            Get
                Return Me.dcNaturaCessione_001
            End Get
        End Property

        Public ReadOnly Property NaturaCessione_002Column() As System.Data.DataColumn
            Get
                Return Me.dcNaturaCessione_002
            End Get
        End Property

        Public ReadOnly Property NaturaCessione_003Column() As System.Data.DataColumn
            Get
                Return Me.dcNaturaCessione_003
            End Get
        End Property

        Public ReadOnly Property NaturaCessione_004Column() As System.Data.DataColumn
            Get
                Return Me.dcNaturaCessione_004
            End Get
        End Property

        Public ReadOnly Property NaturaCessione_005Column() As System.Data.DataColumn
            Get
                Return Me.dcNaturaCessione_005
            End Get
        End Property

        Public ReadOnly Property NaturaCessione_006Column() As System.Data.DataColumn
            Get
                Return Me.dcNaturaCessione_006
            End Get
        End Property

        Public ReadOnly Property NaturaCessione_007Column() As System.Data.DataColumn
            Get
                Return Me.dcNaturaCessione_007
            End Get
        End Property

        Public ReadOnly Property NaturaCessione_008Column() As System.Data.DataColumn
            Get
                Return Me.dcNaturaCessione_008
            End Get
        End Property


    End Class

End Class
