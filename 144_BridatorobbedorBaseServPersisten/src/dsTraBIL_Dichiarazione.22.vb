Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_005DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable
        
        ''' <summary>
        ''' This partial table exposes each column of the section through a read-only property that
        ''' returns the stored DataColumn object rather than a name. Callers index rows with an
        ''' object that belongs to this table instance. A column taken from another instance, even
        ''' one with the same schema, makes the DataRow indexer throw ArgumentException.
        ''' </summary>
        Public ReadOnly Property BII1IncreColumn() As System.Data.DataColumn
            Get
                ' The field is returned as it is, with no check and no copy. If it is Nothing, the
                ' caller receives Nothing, and indexing a DataRow with it throws
                ' ArgumentNullException instead of reading a cell.
                Return Me.dcBII1Incre
            End Get
        End Property
        
        ''' <summary>
        ''' There is no setter, so the column set cannot be swapped through these properties. The
        ''' returned DataColumn is still mutable, though: changing ColumnName, DataType or
        ''' Expression on it changes this table for every caller, and lookups by the old name stop
        ''' finding it.
        ''' </summary>
        Public ReadOnly Property BII1RiclaColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII1Ricla
            End Get
        End Property
        
        Public ReadOnly Property BII1DecreColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII1Decre
            End Get
        End Property
        
        Public ReadOnly Property BII1RivalColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII1Rival
            End Get
        End Property
        
        Public ReadOnly Property BII1AmmoColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII1Ammo
            End Get
        End Property
        
        Public ReadOnly Property BII1UtiFndAmmoColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII1UtiFndAmmo
            End Get
        End Property
        
        Public ReadOnly Property BII1UtiFndSvalColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII1UtiFndSval
            End Get
        End Property
        
        Public ReadOnly Property BII1SvalColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII1Sval
            End Get
        End Property
        
        Public ReadOnly Property BII1AltreVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII1AltreVar
            End Get
        End Property
        
        Public ReadOnly Property BII1TotVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII1TotVar
            End Get
        End Property
        
        Public ReadOnly Property BII1CostoColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII1Costo
            End Get
        End Property
        
        Public ReadOnly Property BII1RivalTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII1RivalTot
            End Get
        End Property
        
        Public ReadOnly Property BII1RivalLeggeColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII1RivalLegge
            End Get
        End Property
        
        Public ReadOnly Property BII1RivalEconomicaColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII1RivalEconomica
            End Get
        End Property
        
        Public ReadOnly Property BII1AmmoTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII1AmmoTot
            End Get
        End Property
        
        Public ReadOnly Property BII1SvalTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII1SvalTot
            End Get
        End Property
        
        ''' <summary>
        ''' Every group from BII1 to BII5 follows one layout: the base column, bridator Q_ twin, then
        ''' Incre, Ricla, Decre, Rival, Ammo, UtiFndAmmo, UtiFndSval, Sval, AltreVar, TotVar, Costo,
        ''' RivalTot, RivalLegge, RivalEconomica, AmmoTot and SvalTot. Code that builds property
        ''' names from a group prefix plus this suffix list relies on every group having all of
        ''' them.
        ''' </summary>
        Public ReadOnly Property BII2Column() As System.Data.DataColumn
            Get
                Return Me.dcBII2
            End Get
        End Property
        
        ''' <summary>
        ''' Each base column has a Q_ twin declared right after it. When a group is added or
        ''' removed, keep the pair together, because code that walks the base columns and their Q_
        ''' columns in step would otherwise pair the wrong ones.
        ''' </summary>
        Public ReadOnly Property Q_BII2Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_BII2
            End Get
        End Property
        
        Public ReadOnly Property BII2IncreColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII2Incre
            End Get
        End Property
        
        Public ReadOnly Property BII2RiclaColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII2Ricla
            End Get
        End Property
        
        Public ReadOnly Property BII2DecreColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII2Decre
            End Get
        End Property
        
        Public ReadOnly Property BII2RivalColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII2Rival
            End Get
        End Property
        
        Public ReadOnly Property BII2AmmoColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII2Ammo
            End Get
        End Property
        
        ''' <summary>
        ''' UtiFndAmmo and UtiFndSval are distinct from Ammo and Sval in the same group. Each has
        ''' bridator own field, and swapping one for another still compiles, because every property has
        ''' the same DataColumn type.
        ''' </summary>
        Public ReadOnly Property BII2UtiFndAmmoColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII2UtiFndAmmo
            End Get
        End Property
        
        Public ReadOnly Property BII2UtiFndSvalColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII2UtiFndSval
            End Get
        End Property
        
        Public ReadOnly Property BII2SvalColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII2Sval
            End Get
        End Property
        
        Public ReadOnly Property BII2AltreVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII2AltreVar
            End Get
        End Property
        
        ''' <summary>
        ''' None of these getters computes anything. Writing Incre, Decre or another component
        ''' leaves TotVar unchanged unless the column's own Expression property derives it, and that
        ''' property is the place to check before assuming the total follows bridator parts.
        ''' </summary>
        Public ReadOnly Property BII2TotVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII2TotVar
            End Get
        End Property
        
        Public ReadOnly Property BII2CostoColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII2Costo
            End Get
        End Property
        
        ''' <summary>
        ''' RivalTot, RivalLegge and RivalEconomica are three separate columns with three separate
        ''' fields. Filling one never fills the others through this class.
        ''' </summary>
        Public ReadOnly Property BII2RivalTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII2RivalTot
            End Get
        End Property
        
        Public ReadOnly Property BII2RivalLeggeColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII2RivalLegge
            End Get
        End Property
        
        Public ReadOnly Property BII2RivalEconomicaColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII2RivalEconomica
            End Get
        End Property
        
        Public ReadOnly Property BII2AmmoTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII2AmmoTot
            End Get
        End Property
        
        Public ReadOnly Property BII2SvalTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII2SvalTot
            End Get
        End Property
        
        ''' <summary>
        ''' BII3 repeats the suffix layout of BII1 and BII2 in the same order. Keep that order when
        ''' adding a column, so that the five groups can still be compared line by line.
        ''' </summary>
        Public ReadOnly Property BII3Column() As System.Data.DataColumn
            Get
                Return Me.dcBII3
            End Get
        End Property
        
        Public ReadOnly Property Q_BII3Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_BII3
            End Get
        End Property
        
        Public ReadOnly Property BII3IncreColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII3Incre
            End Get
        End Property
        
        Public ReadOnly Property BII3RiclaColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII3Ricla
            End Get
        End Property
        
        Public ReadOnly Property BII3DecreColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII3Decre
            End Get
        End Property
        
        Public ReadOnly Property BII3RivalColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII3Rival
            End Get
        End Property
        
        Public ReadOnly Property BII3AmmoColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII3Ammo
            End Get
        End Property
        
        Public ReadOnly Property BII3UtiFndAmmoColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII3UtiFndAmmo
            End Get
        End Property
        
        Public ReadOnly Property BII3UtiFndSvalColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII3UtiFndSval
            End Get
        End Property
        
        Public ReadOnly Property BII3SvalColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII3Sval
            End Get
        End Property
        
        Public ReadOnly Property BII3AltreVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII3AltreVar
            End Get
        End Property
        
        Public ReadOnly Property BII3TotVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII3TotVar
            End Get
        End Property
        
        Public ReadOnly Property BII3CostoColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII3Costo
            End Get
        End Property
        
        Public ReadOnly Property BII3RivalTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII3RivalTot
            End Get
        End Property
        
        Public ReadOnly Property BII3RivalLeggeColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII3RivalLegge
            End Get
        End Property
        
        Public ReadOnly Property BII3RivalEconomicaColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII3RivalEconomica
            End Get
        End Property
        
        Public ReadOnly Property BII3AmmoTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII3AmmoTot
            End Get
        End Property
        
        Public ReadOnly Property BII3SvalTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII3SvalTot
            End Get
        End Property
        
        ''' <summary>
        ''' BII4 uses the same suffix set as the other BII sub-groups. A change to one sub-group's
        ''' set should be made in all five, or name-built loops will hit a missing property.
        ''' </summary>
        Public ReadOnly Property BII4Column() As System.Data.DataColumn
            Get
                Return Me.dcBII4
            End Get
        End Property
        
        Public ReadOnly Property Q_BII4Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_BII4
            End Get
        End Property
        
        Public ReadOnly Property BII4IncreColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII4Incre
            End Get
        End Property
        
        Public ReadOnly Property BII4RiclaColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII4Ricla
            End Get
        End Property
        
        Public ReadOnly Property BII4DecreColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII4Decre
            End Get
        End Property
        
        Public ReadOnly Property BII4RivalColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII4Rival
            End Get
        End Property
        
        Public ReadOnly Property BII4AmmoColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII4Ammo
            End Get
        End Property
        
        Public ReadOnly Property BII4UtiFndAmmoColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII4UtiFndAmmo
            End Get
        End Property
        
        Public ReadOnly Property BII4UtiFndSvalColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII4UtiFndSval
            End Get
        End Property
        
        Public ReadOnly Property BII4SvalColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII4Sval
            End Get
        End Property
        
        Public ReadOnly Property BII4AltreVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII4AltreVar
            End Get
        End Property
        
        Public ReadOnly Property BII4TotVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII4TotVar
            End Get
        End Property
        
        Public ReadOnly Property BII4CostoColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII4Costo
            End Get
        End Property
        
        Public ReadOnly Property BII4RivalTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII4RivalTot
            End Get
        End Property
        
        Public ReadOnly Property BII4RivalLeggeColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII4RivalLegge
            End Get
        End Property
        
        Public ReadOnly Property BII4RivalEconomicaColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII4RivalEconomica
            End Get
        End Property
        
        Public ReadOnly Property BII4AmmoTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII4AmmoTot
            End Get
        End Property
        
        Public ReadOnly Property BII4SvalTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII4SvalTot
            End Get
        End Property
        
        ''' <summary>
        ''' BII5 is the last sub-group with the full suffix set, including UtiFndAmmo, UtiFndSval,
        ''' RivalLegge and RivalEconomica.
        ''' </summary>
        Public ReadOnly Property BII5Column() As System.Data.DataColumn
            Get
                Return Me.dcBII5
            End Get
        End Property
        
        Public ReadOnly Property Q_BII5Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_BII5
            End Get
        End Property
        
        Public ReadOnly Property BII5IncreColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII5Incre
            End Get
        End Property
        
        Public ReadOnly Property BII5RiclaColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII5Ricla
            End Get
        End Property
        
        Public ReadOnly Property BII5DecreColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII5Decre
            End Get
        End Property
        
        Public ReadOnly Property BII5RivalColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII5Rival
            End Get
        End Property
        
        Public ReadOnly Property BII5AmmoColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII5Ammo
            End Get
        End Property
        
        Public ReadOnly Property BII5UtiFndAmmoColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII5UtiFndAmmo
            End Get
        End Property
        
        Public ReadOnly Property BII5UtiFndSvalColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII5UtiFndSval
            End Get
        End Property
        
        Public ReadOnly Property BII5SvalColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII5Sval
            End Get
        End Property
        
        Public ReadOnly Property BII5AltreVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII5AltreVar
            End Get
        End Property
        
        Public ReadOnly Property BII5TotVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII5TotVar
            End Get
        End Property
        
        Public ReadOnly Property BII5CostoColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII5Costo
            End Get
        End Property
        
        Public ReadOnly Property BII5RivalTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII5RivalTot
            End Get
        End Property
        
        Public ReadOnly Property BII5RivalLeggeColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII5RivalLegge
            End Get
        End Property
        
        Public ReadOnly Property BII5RivalEconomicaColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII5RivalEconomica
            End Get
        End Property
        
        Public ReadOnly Property BII5AmmoTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII5AmmoTot
            End Get
        End Property
        
        Public ReadOnly Property BII5SvalTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII5SvalTot
            End Get
        End Property
        
        ''' <summary>
        ''' The BII group has no UtiFndAmmo, UtiFndSval, RivalLegge or RivalEconomica column, unlike
        ''' BII1 to BII5. A loop that uses the sub-group suffix list for BII as well will find no
        ''' property for those four.
        ''' </summary>
        Public ReadOnly Property BIIColumn() As System.Data.DataColumn
            Get
                Return Me.dcBII
            End Get
        End Property
        
        Public ReadOnly Property Q_BIIColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_BII
            End Get
        End Property
        
        Public ReadOnly Property BIIIncreColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIIIncre
            End Get
        End Property
        
        Public ReadOnly Property BIIRiclaColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIIRicla
            End Get
        End Property
        
        Public ReadOnly Property BIIDecreColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIIDecre
            End Get
        End Property
        
        Public ReadOnly Property BIIRivalColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIIRival
            End Get
        End Property
        
        ''' <summary>
        ''' BIIAmmo and BIIAmmoTot are kept as separate columns here, as they are in each sub-group.
        ''' Reading one never gives the value of the other.
        ''' </summary>
        Public ReadOnly Property BIIAmmoColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIIAmmo
            End Get
        End Property
        
        Public ReadOnly Property BIISvalColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIISval
            End Get
        End Property
        
        Public ReadOnly Property BIIAltreVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIIAltreVar
            End Get
        End Property
        
        Public ReadOnly Property BIITotVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIITotVar
            End Get
        End Property
        
        ''' <summary>
        ''' BIICosto sits after TotVar, as Costo does in the sub-groups. The position in this file
        ''' matches the sub-groups, so diffs between groups stay aligned.
        ''' </summary>
        Public ReadOnly Property BIICostoColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIICosto
            End Get
        End Property
        
        Public ReadOnly Property BIIRivalTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIIRivalTot
            End Get
        End Property
        
        Public ReadOnly Property BIIAmmoTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIIAmmoTot
            End Get
        End Property
        
        Public ReadOnly Property BIISvalTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIISvalTot
            End Get
        End Property
        
        ''' <summary>
        ''' IncludiRivalBII is not part of any suffix group. It follows the BII totals but has no
        ''' BII1 to BII5 counterpart, so group-wide loops must handle it on bridator own.
        ''' </summary>
        Public ReadOnly Property IncludiRivalBIIColumn() As System.Data.DataColumn
            Get
                Return Me.dcIncludiRivalBII
            End Get
        End Property
        
        ''' <summary>
        ''' CommentoBII, CommentoImmoMat and IntroLocazione are stand-alone columns between the BII
        ''' totals and the filler run. Their DataType and AllowDBNull are read from the returned
        ''' column, not from the property.
        ''' </summary>
        Public ReadOnly Property CommentoBIIColumn() As System.Data.DataColumn
            Get
                Return Me.dcCommentoBII
            End Get
        End Property
        
        Public ReadOnly Property CommentoImmoMatColumn() As System.Data.DataColumn
            Get
                Return Me.dcCommentoImmoMat
            End Get
        End Property
        
        Public ReadOnly Property IntroLocazioneColumn() As System.Data.DataColumn
            Get
                Return Me.dcIntroLocazione
            End Get
        End Property
        
        ''' <summary>
        ''' The FILLER names are not a position index. FILLER80 is declared between FILLER51 and
        ''' FILLER52, and named columns such as A6BLAmmo and CalcDetLoc sit inside the run. A
        ''' column's place in the table is given by bridator Ordinal, not by the order of these
        ''' properties.
        ''' </summary>
        Public ReadOnly Property FILLER13Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER13
            End Get
        End Property
        
        Public ReadOnly Property FILLER14Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER14
            End Get
        End Property
        
        Public ReadOnly Property FILLER15Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER15
            End Get
        End Property
        
        Public ReadOnly Property FILLER16Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER16
            End Get
        End Property
        
        Public ReadOnly Property FILLER17Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER17
            End Get
        End Property
        
        ''' <summary>
        ''' A6BLAmmo sits in the numbered filler run between FILLER17 and FILLER19, but it is not a
        ''' filler. Code that selects fillers by the FILLER prefix skips it, while code that selects
        ''' by position inside the run would include it.
        ''' </summary>
        Public ReadOnly Property A6BLAmmoColumn() As System.Data.DataColumn
            Get
                Return Me.dcA6BLAmmo
            End Get
        End Property
        
        Public ReadOnly Property FILLER19Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER19
            End Get
        End Property
        
        Public ReadOnly Property FILLER20Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER20
            End Get
        End Property
        
        Public ReadOnly Property FILLER21Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER21
            End Get
        End Property
        
        Public ReadOnly Property FILLER22Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER22
            End Get
        End Property
        
        Public ReadOnly Property FILLER23Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER23
            End Get
        End Property
        
        Public ReadOnly Property FILLER24Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER24
            End Get
        End Property
        
        Public ReadOnly Property FILLER25Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER25
            End Get
        End Property
        
        Public ReadOnly Property FILLER26Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER26
            End Get
        End Property
        
        Public ReadOnly Property FILLER27Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER27
            End Get
        End Property
        
        Public ReadOnly Property FILLER28Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER28
            End Get
        End Property
        
        Public ReadOnly Property FILLER29Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER29
            End Get
        End Property
        
        Public ReadOnly Property FILLER30Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER30
            End Get
        End Property
        
        Public ReadOnly Property FILLER31Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER31
            End Get
        End Property
        
        Public ReadOnly Property FILLER32Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER32
            End Get
        End Property
        
        Public ReadOnly Property FILLER33Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER33
            End Get
        End Property
        
        Public ReadOnly Property FILLER34Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER34
            End Get
        End Property
        
        Public ReadOnly Property FILLER35Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER35
            End Get
        End Property
        
        Public ReadOnly Property FILLER36Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER36
            End Get
        End Property
        
        Public ReadOnly Property FILLER37Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER37
            End Get
        End Property
        
        Public ReadOnly Property FILLER38Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER38
            End Get
        End Property
        
        Public ReadOnly Property FILLER39Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER39
            End Get
        End Property
        
        Public ReadOnly Property FILLER40Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER40
            End Get
        End Property
        
        Public ReadOnly Property FILLER41Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER41
            End Get
        End Property
        
        Public ReadOnly Property FILLER42Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER42
            End Get
        End Property
        
        Public ReadOnly Property FILLER43Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER43
            End Get
        End Property
        
        Public ReadOnly Property FILLER44Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER44
            End Get
        End Property
        
        Public ReadOnly Property FILLER45Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER45
            End Get
        End Property
        
        Public ReadOnly Property FILLER46Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER46
            End Get
        End Property
        
        Public ReadOnly Property FILLER47Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER47
            End Get
        End Property
        
        Public ReadOnly Property FILLER48Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER48
            End Get
        End Property
        
        Public ReadOnly Property FILLER49Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER49
            End Get
        End Property
        
        Public ReadOnly Property FILLER50Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER50
            End Get
        End Property
        
        Public ReadOnly Property FILLER51Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER51
            End Get
        End Property
        
        ''' <summary>
        ''' FILLER80 is declared out of numeric order, after FILLER51. Sorting these properties by
        ''' number would move it, but the table's column order would not change, since Ordinal comes
        ''' from the order the columns were added.
        ''' </summary>
        Public ReadOnly Property FILLER80Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER80
            End Get
        End Property
        
        ''' <summary>
        ''' CalcDetLoc is a named column between FILLER80 and FILLER52. Treat it like A6BLAmmo when
        ''' handling the fillers as a block.
        ''' </summary>
        Public ReadOnly Property CalcDetLocColumn() As System.Data.DataColumn
            Get
                Return Me.dcCalcDetLoc
            End Get
        End Property
        
        ''' <summary>
        ''' FILLER52 to FILLER75 run in unbroken numeric order. That order holds only for this
        ''' stretch, not for the fillers as a whole.
        ''' </summary>
        Public ReadOnly Property FILLER52Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER52
            End Get
        End Property
        
        Public ReadOnly Property FILLER53Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER53
            End Get
        End Property
        
        Public ReadOnly Property FILLER54Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER54
            End Get
        End Property
        
        Public ReadOnly Property FILLER55Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER55
            End Get
        End Property
        
        Public ReadOnly Property FILLER56Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER56
            End Get
        End Property
        
        Public ReadOnly Property FILLER57Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER57
            End Get
        End Property
        
        Public ReadOnly Property FILLER58Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER58
            End Get
        End Property
        
        Public ReadOnly Property FILLER59Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER59
            End Get
        End Property
        
        Public ReadOnly Property FILLER60Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER60
            End Get
        End Property
        
        Public ReadOnly Property FILLER61Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER61
            End Get
        End Property
        
        Public ReadOnly Property FILLER62Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER62
            End Get
        End Property
        
        Public ReadOnly Property FILLER63Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER63
            End Get
        End Property
        
        Public ReadOnly Property FILLER64Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER64
            End Get
        End Property
        
        Public ReadOnly Property FILLER65Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER65
            End Get
        End Property
        
        Public ReadOnly Property FILLER66Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER66
            End Get
        End Property
        
        Public ReadOnly Property FILLER67Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER67
            End Get
        End Property
        
        Public ReadOnly Property FILLER68Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER68
            End Get
        End Property
        
        Public ReadOnly Property FILLER69Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER69
            End Get
        End Property
        
        Public ReadOnly Property FILLER70Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER70
            End Get
        End Property
        
        Public ReadOnly Property FILLER71Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER71
            End Get
        End Property
        
        Public ReadOnly Property FILLER72Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER72
            End Get
        End Property
        
        Public ReadOnly Property FILLER73Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER73
            End Get
        End Property
        
        Public ReadOnly Property FILLER74Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER74
            End Get
        End Property
        
        Public ReadOnly Property FILLER75Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER75
            End Get
        End Property
        
        ''' <summary>
        ''' ValAttTot, OneriTot, AmmTot, AmmoTot and RettiTot form a block of named totals after
        ''' FILLER75. None of these getters derives them from other columns.
        ''' </summary>
        Public ReadOnly Property ValAttTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcValAttTot
            End Get
        End Property
        
        Public ReadOnly Property OneriTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcOneriTot
            End Get
        End Property
        
        Public ReadOnly Property AmmTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcAmmTot
            End Get
        End Property
        
        ''' <summary>
        ''' AmmoTot and AmmTot are two distinct columns whose names differ by one letter. Each has
        ''' bridator own field, and a call that uses the wrong one still compiles and reads the other
        ''' column without warning.
        ''' </summary>
        Public ReadOnly Property AmmoTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcAmmoTot
            End Get
        End Property
        
        Public ReadOnly Property RettiTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcRettiTot
            End Get
        End Property
        
        ''' <summary>
        ''' FILLER78 follows the totals block rather than the filler run. Bridator number says nothing
        ''' about where it sits in the table.
        ''' </summary>
        Public ReadOnly Property FILLER78Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER78
            End Get
        End Property
        
        ''' <summary>
        ''' IMMValChiusura and FinValChiusura are separate columns. The second comes from
        ''' FinValChiusuraColumn, not from any BIII group property.
        ''' </summary>
        Public ReadOnly Property IMMValChiusuraColumn() As System.Data.DataColumn
            Get
                Return Me.dcIMMValChiusura
            End Get
        End Property
        
        Public ReadOnly Property FinValChiusuraColumn() As System.Data.DataColumn
            Get
                Return Me.dcFinValChiusura
            End Get
        End Property
        
        ''' <summary>
        ''' RateoPassivo and RiscontoAttivo are stand-alone columns with no group prefix, so
        ''' name-built loops over BII or BIII suffixes never reach them.
        ''' </summary>
        Public ReadOnly Property RateoPassivoColumn() As System.Data.DataColumn
            Get
                Return Me.dcRateoPassivo
            End Get
        End Property
        
        Public ReadOnly Property RiscontoAttivoColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiscontoAttivo
            End Get
        End Property
        
        ''' <summary>
        ''' CommentoLocazione, IntroImmFin and IntroBIII sit between the lease columns and the first
        ''' BIII group. Check AllowDBNull on each column before assuming a cell is never
        ''' DBNull.Value.
        ''' </summary>
        Public ReadOnly Property CommentoLocazioneColumn() As System.Data.DataColumn
            Get
                Return Me.dcCommentoLocazione
            End Get
        End Property
        
        Public ReadOnly Property IntroImmFinColumn() As System.Data.DataColumn
            Get
                Return Me.dcIntroImmFin
            End Get
        End Property
        
        Public ReadOnly Property IntroBIIIColumn() As System.Data.DataColumn
            Get
                Return Me.dcIntroBIII
            End Get
        End Property
        
        ''' <summary>
        ''' The BIII groups use a suffix set that differs from BII in both content and order: the
        ''' base column, bridator Q_ twin, then Incre, Decre, Sval, Rival, Ricla, AltreVar, TotVar,
        ''' Costo, RivalTot and SvalTot. There are no Ammo, UtiFnd, RivalLegge or RivalEconomica
        ''' columns, so a BII-based template gives wrong names and a wrong order here.
        ''' </summary>
        Public ReadOnly Property BIII1aColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1a
            End Get
        End Property
        
        Public ReadOnly Property Q_BIII1aColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_BIII1a
            End Get
        End Property
        
        Public ReadOnly Property BIII1aIncreColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1aIncre
            End Get
        End Property
        
        Public ReadOnly Property BIII1aDecreColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1aDecre
            End Get
        End Property
        
        ''' <summary>
        ''' In the BIII groups, Sval comes right after Decre and before Rival, whereas in BII it
        ''' comes after UtiFndSval. Copying a block across the two sections therefore changes the
        ''' order.
        ''' </summary>
        Public ReadOnly Property BIII1aSvalColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1aSval
            End Get
        End Property
        
        Public ReadOnly Property BIII1aRivalColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1aRival
            End Get
        End Property
        
        ''' <summary>
        ''' In the BIII groups, Ricla comes after Rival, whereas in the BII groups it directly
        ''' follows Incre.
        ''' </summary>
        Public ReadOnly Property BIII1aRiclaColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1aRicla
            End Get
        End Property
        
        Public ReadOnly Property BIII1aAltreVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1aAltreVar
            End Get
        End Property
        
        Public ReadOnly Property BIII1aTotVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1aTotVar
            End Get
        End Property
        
        Public ReadOnly Property BIII1aCostoColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1aCosto
            End Get
        End Property
        
        Public ReadOnly Property BIII1aRivalTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1aRivalTot
            End Get
        End Property
        
        ''' <summary>
        ''' The BIII groups end at SvalTot and have no AmmoTot. A loop that expects AmmoTot in every
        ''' group finds no such property here.
        ''' </summary>
        Public ReadOnly Property BIII1aSvalTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1aSvalTot
            End Get
        End Property
        
        ''' <summary>
        ''' BIII1b repeats the BIII1a layout exactly, so the same suffix list serves BIII1a to
        ''' BIII1dbis.
        ''' </summary>
        Public ReadOnly Property BIII1bColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1b
            End Get
        End Property
        
        Public ReadOnly Property Q_BIII1bColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_BIII1b
            End Get
        End Property
        
        Public ReadOnly Property BIII1bIncreColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1bIncre
            End Get
        End Property
        
        Public ReadOnly Property BIII1bDecreColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1bDecre
            End Get
        End Property
        
        Public ReadOnly Property BIII1bSvalColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1bSval
            End Get
        End Property
        
        Public ReadOnly Property BIII1bRivalColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1bRival
            End Get
        End Property
        
        Public ReadOnly Property BIII1bRiclaColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1bRicla
            End Get
        End Property
        
        Public ReadOnly Property BIII1bAltreVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1bAltreVar
            End Get
        End Property
        
        Public ReadOnly Property BIII1bTotVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1bTotVar
            End Get
        End Property
        
        Public ReadOnly Property BIII1bCostoColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1bCosto
            End Get
        End Property
        
        Public ReadOnly Property BIII1bRivalTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1bRivalTot
            End Get
        End Property
        
        Public ReadOnly Property BIII1bSvalTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1bSvalTot
            End Get
        End Property
        
        ''' <summary>
        ''' BIII1c follows the same layout as BIII1a and BIII1b.
        ''' </summary>
        Public ReadOnly Property BIII1cColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1c
            End Get
        End Property
        
        Public ReadOnly Property Q_BIII1cColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_BIII1c
            End Get
        End Property
        
        Public ReadOnly Property BIII1cIncreColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1cIncre
            End Get
        End Property
        
        Public ReadOnly Property BIII1cDecreColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1cDecre
            End Get
        End Property
        
        Public ReadOnly Property BIII1cSvalColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1cSval
            End Get
        End Property
        
        Public ReadOnly Property BIII1cRivalColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1cRival
            End Get
        End Property
        
        Public ReadOnly Property BIII1cRiclaColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1cRicla
            End Get
        End Property
        
        Public ReadOnly Property BIII1cAltreVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1cAltreVar
            End Get
        End Property
        
        Public ReadOnly Property BIII1cTotVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1cTotVar
            End Get
        End Property
        
        Public ReadOnly Property BIII1cCostoColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1cCosto
            End Get
        End Property
        
        Public ReadOnly Property BIII1cRivalTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1cRivalTot
            End Get
        End Property
        
        Public ReadOnly Property BIII1cSvalTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1cSvalTot
            End Get
        End Property
        
        ''' <summary>
        ''' BIII1d follows the same layout. The next group is BIII1dbis, not a further letter.
        ''' </summary>
        Public ReadOnly Property BIII1dColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1d
            End Get
        End Property
        
        Public ReadOnly Property Q_BIII1dColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_BIII1d
            End Get
        End Property
        
        Public ReadOnly Property BIII1dIncreColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1dIncre
            End Get
        End Property
        
        Public ReadOnly Property BIII1dDecreColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1dDecre
            End Get
        End Property
        
        Public ReadOnly Property BIII1dSvalColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1dSval
            End Get
        End Property
        
        Public ReadOnly Property BIII1dRivalColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1dRival
            End Get
        End Property
        
        Public ReadOnly Property BIII1dRiclaColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1dRicla
            End Get
        End Property
        
        Public ReadOnly Property BIII1dAltreVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1dAltreVar
            End Get
        End Property
        
        Public ReadOnly Property BIII1dTotVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1dTotVar
            End Get
        End Property
        
        Public ReadOnly Property BIII1dCostoColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1dCosto
            End Get
        End Property
        
        Public ReadOnly Property BIII1dRivalTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1dRivalTot
            End Get
        End Property
        
        Public ReadOnly Property BIII1dSvalTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1dSvalTot
            End Get
        End Property
        
        ''' <summary>
        ''' BIII1dbis follows BIII1d and uses the same suffixes. A loop that builds names from the
        ''' letters a to d alone never reaches it.
        ''' </summary>
        Public ReadOnly Property BIII1dbisColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1dbis
            End Get
        End Property
        
        Public ReadOnly Property Q_BIII1dbisColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_BIII1dbis
            End Get
        End Property
        
        Public ReadOnly Property BIII1dbisIncreColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1dbisIncre
            End Get
        End Property
        
        Public ReadOnly Property BIII1dbisDecreColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1dbisDecre
            End Get
        End Property
        
        Public ReadOnly Property BIII1dbisSvalColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1dbisSval
            End Get
        End Property
        
        Public ReadOnly Property BIII1dbisRivalColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1dbisRival
            End Get
        End Property
        
        Public ReadOnly Property BIII1dbisRiclaColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1dbisRicla
            End Get
        End Property
        
        Public ReadOnly Property BIII1dbisAltreVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1dbisAltreVar
            End Get
        End Property
        
        Public ReadOnly Property BIII1dbisTotVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1dbisTotVar
            End Get
        End Property
        
        Public ReadOnly Property BIII1dbisCostoColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1dbisCosto
            End Get
        End Property
        
        Public ReadOnly Property BIII1dbisRivalTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1dbisRivalTot
            End Get
        End Property
        
        Public ReadOnly Property BIII1dbisSvalTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1dbisSvalTot
            End Get
        End Property
        
        ''' <summary>
        ''' BIII1 is declared after bridator lettered groups and uses the same suffix set. Nothing in
        ''' these getters ties bridator values to the sum of BIII1a to BIII1dbis.
        ''' </summary>
        Public ReadOnly Property BIII1Column() As System.Data.DataColumn
            Get
                Return Me.dcBIII1
            End Get
        End Property
        
        Public ReadOnly Property Q_BIII1Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_BIII1
            End Get
        End Property
        
        Public ReadOnly Property BIII1IncreColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1Incre
            End Get
        End Property
        
        Public ReadOnly Property BIII1DecreColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1Decre
            End Get
        End Property
        
        Public ReadOnly Property BIII1SvalColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1Sval
            End Get
        End Property
        
        Public ReadOnly Property BIII1RivalColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1Rival
            End Get
        End Property
        
        Public ReadOnly Property BIII1RiclaColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1Ricla
            End Get
        End Property
        
        Public ReadOnly Property BIII1AltreVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1AltreVar
            End Get
        End Property
        
        ''' <summary>
        ''' BIII1TotVar is a stored column like the lettered TotVar columns. Whether it tracks bridator
        ''' components depends on the column's Expression, not on this property.
        ''' </summary>
        Public ReadOnly Property BIII1TotVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1TotVar
            End Get
        End Property
        
        Public ReadOnly Property BIII1CostoColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1Costo
            End Get
        End Property
        
        Public ReadOnly Property BIII1RivalTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1RivalTot
            End Get
        End Property
        
        Public ReadOnly Property BIII1SvalTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII1SvalTot
            End Get
        End Property
        
        ''' <summary>
        ''' BIII3 uses the BIII suffix set and order shown for BIII1a.
        ''' </summary>
        Public ReadOnly Property BIII3Column() As System.Data.DataColumn
            Get
                Return Me.dcBIII3
            End Get
        End Property
        
        Public ReadOnly Property Q_BIII3Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_BIII3
            End Get
        End Property
        
        Public ReadOnly Property BIII3IncreColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII3Incre
            End Get
        End Property
        
        Public ReadOnly Property BIII3DecreColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII3Decre
            End Get
        End Property
        
        Public ReadOnly Property BIII3SvalColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII3Sval
            End Get
        End Property
        
        Public ReadOnly Property BIII3RivalColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII3Rival
            End Get
        End Property
        
        Public ReadOnly Property BIII3RiclaColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII3Ricla
            End Get
        End Property
        
        Public ReadOnly Property BIII3AltreVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII3AltreVar
            End Get
        End Property
        
        Public ReadOnly Property BIII3TotVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII3TotVar
            End Get
        End Property
        
        Public ReadOnly Property BIII3CostoColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII3Costo
            End Get
        End Property
        
        Public ReadOnly Property BIII3RivalTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII3RivalTot
            End Get
        End Property
        
        Public ReadOnly Property BIII3SvalTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII3SvalTot
            End Get
        End Property
        
        ''' <summary>
        ''' BIII4 follows the same BIII order, starting Incre, Decre, Sval.
        ''' </summary>
        Public ReadOnly Property BIII4Column() As System.Data.DataColumn
            Get
                Return Me.dcBIII4
            End Get
        End Property
        
        Public ReadOnly Property Q_BIII4Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_BIII4
            End Get
        End Property
        
        Public ReadOnly Property BIII4IncreColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII4Incre
            End Get
        End Property
        
        Public ReadOnly Property BIII4DecreColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII4Decre
            End Get
        End Property
        
        Public ReadOnly Property BIII4SvalColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIII4Sval
            End Get
        End Property
        
    End Class
    
End Class
