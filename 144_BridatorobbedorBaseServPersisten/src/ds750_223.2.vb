Imports System
Imports System.Data
Imports System.Collections
Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_223
    Inherits DataSetBase

#Region "750_223DataTable"

#Region " Table Creation "
	Partial Public Class _750_223DataTable
		Inherits DataTableBase
		Implements IEnumerable

        ''' <summary>
        ''' Builds the schema by creating every column, storing it in bridator field and adding it in a
        ''' fixed order. The order of Columns.Add sets each column's ordinal. Code that reads
        ''' ItemArray or indexes columns by position depends on that order, so new columns belong at
        ''' the end rather than in the middle.
        ''' </summary>
        Private Sub InitClass()
            ' MappingType.Element makes WriteXml and ReadXml carry each value as a child element
            ' named after the column, so renaming a column changes the XML shape. The Nothing
            ' argument means no expression: values are stored as given, never computed.
            dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, MappingType.Element)
            ' A string column with MaxLength rejects a longer value with an ArgumentException when
            ' it is assigned; it does not truncate. FLAG holds at most one character.
            dcFLAG.MaxLength = 1
            Me.Columns.Add(dcFLAG)
            dcDatVar = New DataColumn("DatVar", GetType(System.String), Nothing, MappingType.Element)
            ' DatVar allows six characters and OraVar four. Both are plain strings, so the table
            ' does no date or time validation on them.
            dcDatVar.MaxLength = 6
            Me.Columns.Add(dcDatVar)
            dcOraVar = New DataColumn("OraVar", GetType(System.String), Nothing, MappingType.Element)
            dcOraVar.MaxLength = 4
            Me.Columns.Add(dcOraVar)
            dcFlagEdit = New DataColumn("FlagEdit", GetType(System.String), Nothing, MappingType.Element)
            dcFlagEdit.MaxLength = 1
            Me.Columns.Add(dcFlagEdit)
            dcCodice = New DataColumn("Codice", GetType(System.String), Nothing, MappingType.Element)
            ' Codice is capped at ten characters. An eleven-character code fails when assigned to
            ' the row, before the uniqueness check at Add is reached.
            dcCodice.MaxLength = 10
            ' Uniqueness of Codice comes from the constraint added at the end of this method, not
            ' from this flag.
            dcCodice.ExtendedProperties.Add("PK", True)
            Me.Columns.Add(dcCodice)
            dcDescrizione = New DataColumn("Descrizione", GetType(System.String), Nothing, MappingType.Element)
            dcDescrizione.MaxLength = 50
            ' The "PK" extended property is plain metadata that ADO.NET does not act on. Only
            ' Codice takes part in the constraint at the end of this method, so two rows may share
            ' a Descrizione. Any meaning of the flag comes from code that reads
            ' ExtendedProperties("PK").
            dcDescrizione.ExtendedProperties.Add("PK", True)
            Me.Columns.Add(dcDescrizione)
            ' Decimal columns get no MaxLength and keep the default AllowDBNull of True, so any
            ' amount from here on may be DBNull. Readers must test for DBNull before converting,
            ' since CType or CDec on DBNull throws an InvalidCastException.
            dcMaxComp = New DataColumn("MaxComp", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcMaxComp)
            dcBase = New DataColumn("Base", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcBase)
            dcImpQuadroCompilato = New DataColumn("ImpQuadroCompilato", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcImpQuadroCompilato)
            dcQuoFissa_Studi = New DataColumn("QuoFissa_Studi", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcQuoFissa_Studi)
            dcImpInvioDichRedd = New DataColumn("ImpInvioDichRedd", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcImpInvioDichRedd)
            dcImpInvioDichIrap = New DataColumn("ImpInvioDichIrap", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcImpInvioDichIrap)
            dcIrapIAcc = New DataColumn("IrapIAcc", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcIrapIAcc)
            dcIrapIIAcc = New DataColumn("IrapIIAcc", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcIrapIIAcc)
            dcEticaIAcc = New DataColumn("EticaIAcc", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcEticaIAcc)
            dcEticaIIAcc = New DataColumn("EticaIIAcc", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcEticaIIAcc)
            dcImpIVAFEIAcc = New DataColumn("ImpIVAFEIAcc", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcImpIVAFEIAcc)
            dcImpIVAFEIIAcc = New DataColumn("ImpIVAFEIIAcc", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcImpIVAFEIIAcc)
            dcImpIVIEIAcc = New DataColumn("ImpIVIEIAcc", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcImpIVIEIAcc)
            dcImpIVIEIIAcc = New DataColumn("ImpIVIEIIAcc", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcImpIVIEIIAcc)
            ' Six bracket groups follow, N1 to N6, each with E_Da, E_A, E_Importo, Perc and
            ' E_Massimo. The table checks nothing across them: a lower bound above bridator upper
            ' bound, overlapping brackets or a missing Perc are all stored as given.
            dcN1_E_Da = New DataColumn("N1_E_Da", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN1_E_Da)
            dcN1_E_A = New DataColumn("N1_E_A", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN1_E_A)
            dcN1_E_Importo = New DataColumn("N1_E_Importo", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN1_E_Importo)
            dcN1_Perc = New DataColumn("N1_Perc", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN1_Perc)
            dcN1_E_Massimo = New DataColumn("N1_E_Massimo", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN1_E_Massimo)
            dcN2_E_Da = New DataColumn("N2_E_Da", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN2_E_Da)
            dcN2_E_A = New DataColumn("N2_E_A", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN2_E_A)
            dcN2_E_Importo = New DataColumn("N2_E_Importo", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN2_E_Importo)
            dcN2_Perc = New DataColumn("N2_Perc", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN2_Perc)
            dcN2_E_Massimo = New DataColumn("N2_E_Massimo", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN2_E_Massimo)
            dcN3_E_Da = New DataColumn("N3_E_Da", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN3_E_Da)
            dcN3_E_A = New DataColumn("N3_E_A", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN3_E_A)
            dcN3_E_Importo = New DataColumn("N3_E_Importo", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN3_E_Importo)
            dcN3_Perc = New DataColumn("N3_Perc", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN3_Perc)
            dcN3_E_Massimo = New DataColumn("N3_E_Massimo", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN3_E_Massimo)
            dcN4_E_Da = New DataColumn("N4_E_Da", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN4_E_Da)
            dcN4_E_A = New DataColumn("N4_E_A", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN4_E_A)
            dcN4_E_Importo = New DataColumn("N4_E_Importo", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN4_E_Importo)
            dcN4_Perc = New DataColumn("N4_Perc", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN4_Perc)
            dcN4_E_Massimo = New DataColumn("N4_E_Massimo", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN4_E_Massimo)
            dcN5_E_Da = New DataColumn("N5_E_Da", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN5_E_Da)
            dcN5_E_A = New DataColumn("N5_E_A", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN5_E_A)
            dcN5_E_Importo = New DataColumn("N5_E_Importo", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN5_E_Importo)
            dcN5_Perc = New DataColumn("N5_Perc", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN5_Perc)
            dcN5_E_Massimo = New DataColumn("N5_E_Massimo", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN5_E_Massimo)
            dcN6_E_Da = New DataColumn("N6_E_Da", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN6_E_Da)
            dcN6_E_A = New DataColumn("N6_E_A", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN6_E_A)
            dcN6_E_Importo = New DataColumn("N6_E_Importo", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN6_E_Importo)
            dcN6_Perc = New DataColumn("N6_Perc", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN6_Perc)
            dcN6_E_Massimo = New DataColumn("N6_E_Massimo", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN6_E_Massimo)
            ' The Mov_ columns carry one suffix each. The MovFra_ group that follows uses the same
            ' nine suffixes in a different order (RH comes after RW there, RM before RL). Match
            ' the two groups by name, not by position.
            dcMov_RA = New DataColumn("Mov_RA", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcMov_RA)
            dcMov_RB = New DataColumn("Mov_RB", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcMov_RB)
            dcMov_RH = New DataColumn("Mov_RH", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcMov_RH)
            dcMov_RL = New DataColumn("Mov_RL", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcMov_RL)
            dcMov_RM = New DataColumn("Mov_RM", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcMov_RM)
            dcMov_RO_I = New DataColumn("Mov_RO_I", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcMov_RO_I)
            dcMov_RO_II = New DataColumn("Mov_RO_II", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcMov_RO_II)
            dcMov_RW = New DataColumn("Mov_RW", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcMov_RW)
            dcMov_RP = New DataColumn("Mov_RP", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcMov_RP)
            dcMovFra_RA = New DataColumn("MovFra_RA", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcMovFra_RA)
            dcMovFra_RB = New DataColumn("MovFra_RB", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcMovFra_RB)
            dcMovFra_RM = New DataColumn("MovFra_RM", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcMovFra_RM)
            dcMovFra_RL = New DataColumn("MovFra_RL", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcMovFra_RL)
            dcMovFra_RO_I = New DataColumn("MovFra_RO_I", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcMovFra_RO_I)
            dcMovFra_RO_II = New DataColumn("MovFra_RO_II", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcMovFra_RO_II)
            dcMovFra_RW = New DataColumn("MovFra_RW", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcMovFra_RW)
            dcMovFra_RH = New DataColumn("MovFra_RH", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcMovFra_RH)
            dcMovFra_RP = New DataColumn("MovFra_RP", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcMovFra_RP)
            ' The Comp_ suffixes are a wider set than the Mov_ ones; RD, RE and RF, for example,
            ' have no Mov_ or MovFra_ column. Not every Comp_ value has a movement value to pair
            ' with.
            dcComp_AC = New DataColumn("Comp_AC", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp_AC)
            dcComp_DI = New DataColumn("Comp_DI", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp_DI)
            dcComp_FC = New DataColumn("Comp_FC", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp_FC)
            dcComp_IQ = New DataColumn("Comp_IQ", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp_IQ)
            dcComp_IS = New DataColumn("Comp_IS", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp_IS)
            dcComp_IR = New DataColumn("Comp_IR", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp_IR)
            dcComp_OP = New DataColumn("Comp_OP", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp_OP)
            dcComp_RA = New DataColumn("Comp_RA", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp_RA)
            dcComp_RB = New DataColumn("Comp_RB", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp_RB)
            dcComp_RD = New DataColumn("Comp_RD", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp_RD)
            dcComp_RE = New DataColumn("Comp_RE", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp_RE)
            dcComp_RF = New DataColumn("Comp_RF", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp_RF)
            dcComp_RG = New DataColumn("Comp_RG", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp_RG)
            dcComp_RH = New DataColumn("Comp_RH", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp_RH)
            dcComp_RJ = New DataColumn("Comp_RJ", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp_RJ)
            dcComp_RL = New DataColumn("Comp_RL", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp_RL)
            dcComp_RM = New DataColumn("Comp_RM", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp_RM)
            dcComp_RN = New DataColumn("Comp_RN", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp_RN)
            dcComp_RO = New DataColumn("Comp_RO", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp_RO)
            dcComp_RP = New DataColumn("Comp_RP", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp_RP)
            dcComp_RQ = New DataColumn("Comp_RQ", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp_RQ)
            dcComp_RS = New DataColumn("Comp_RS", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp_RS)
            dcComp_RT = New DataColumn("Comp_RT", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp_RT)
            dcComp_RU = New DataColumn("Comp_RU", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp_RU)
            dcComp_RV = New DataColumn("Comp_RV", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp_RV)
            dcComp_RW = New DataColumn("Comp_RW", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp_RW)
            dcComp_RX = New DataColumn("Comp_RX", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp_RX)
            dcComp_TR = New DataColumn("Comp_TR", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp_TR)
            dcComp_VO = New DataColumn("Comp_VO", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp_VO)
            dcComp_Studi = New DataColumn("Comp_Studi", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp_Studi)
            ' A second set of six brackets, N1_Da to N6_Per, uses Minimo, Massimo and Per where
            ' the E_ set uses Importo, Perc and E_Massimo. The two sets are separate columns, and
            ' nothing here keeps them in step or checks that Minimo is not above Massimo.
            dcN1_Da = New DataColumn("N1_Da", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN1_Da)
            dcN1_A = New DataColumn("N1_A", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN1_A)
            dcN1_Minimo = New DataColumn("N1_Minimo", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN1_Minimo)
            dcN1_Massimo = New DataColumn("N1_Massimo", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN1_Massimo)
            dcN1_Per = New DataColumn("N1_Per", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN1_Per)
            dcN2_Da = New DataColumn("N2_Da", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN2_Da)
            dcN2_A = New DataColumn("N2_A", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN2_A)
            dcN2_Minimo = New DataColumn("N2_Minimo", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN2_Minimo)
            dcN2_Massimo = New DataColumn("N2_Massimo", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN2_Massimo)
            dcN2_Per = New DataColumn("N2_Per", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN2_Per)
            dcN3_Da = New DataColumn("N3_Da", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN3_Da)
            dcN3_A = New DataColumn("N3_A", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN3_A)
            dcN3_Minimo = New DataColumn("N3_Minimo", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN3_Minimo)
            dcN3_Massimo = New DataColumn("N3_Massimo", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN3_Massimo)
            dcN3_Per = New DataColumn("N3_Per", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN3_Per)
            dcN4_Da = New DataColumn("N4_Da", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN4_Da)
            dcN4_A = New DataColumn("N4_A", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN4_A)
            dcN4_Minimo = New DataColumn("N4_Minimo", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN4_Minimo)
            dcN4_Massimo = New DataColumn("N4_Massimo", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN4_Massimo)
            dcN4_Per = New DataColumn("N4_Per", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN4_Per)
            dcN5_Da = New DataColumn("N5_Da", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN5_Da)
            dcN5_A = New DataColumn("N5_A", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN5_A)
            dcN5_Minimo = New DataColumn("N5_Minimo", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN5_Minimo)
            dcN5_Massimo = New DataColumn("N5_Massimo", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN5_Massimo)
            dcN5_Per = New DataColumn("N5_Per", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN5_Per)
            dcN6_Da = New DataColumn("N6_Da", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN6_Da)
            dcN6_A = New DataColumn("N6_A", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN6_A)
            dcN6_Minimo = New DataColumn("N6_Minimo", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN6_Minimo)
            dcN6_Massimo = New DataColumn("N6_Massimo", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN6_Massimo)
            dcN6_Per = New DataColumn("N6_Per", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN6_Per)
            dcDescr1 = New DataColumn("Descr1", GetType(System.String), Nothing, MappingType.Element)
            ' Descr1 to Descr3 each allow 74 characters, against 50 for Descrizione. Copying a
            ' 60-character description line into Descrizione therefore fails on length.
            dcDescr1.MaxLength = 74
            Me.Columns.Add(dcDescr1)
            dcDescr2 = New DataColumn("Descr2", GetType(System.String), Nothing, MappingType.Element)
            dcDescr2.MaxLength = 74
            Me.Columns.Add(dcDescr2)
            dcDescr3 = New DataColumn("Descr3", GetType(System.String), Nothing, MappingType.Element)
            dcDescr3.MaxLength = 74
            Me.Columns.Add(dcDescr3)
            ' These columns are added after the description columns. Their ordinals follow Descr3
            ' rather than sitting with the other IAcc and IIAcc amounts, which matters to any
            ' positional access.
            dcImpCriptoIAcc = New DataColumn("ImpCriptoIAcc", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcImpCriptoIAcc)
            dcImpCriptoIIAcc = New DataColumn("ImpCriptoIIAcc", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcImpCriptoIIAcc)
            dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, MappingType.Element)
            ' Because AutoIncrement fills the value, an ordinary NewRow and Add always satisfies
            ' this rule. It only fails when a caller or a load explicitly puts DBNull here.
            dcSys_Identity.AllowDBNull = False
            ' The table numbers new rows itself: with seed 1 and step 1 the first added row gets
            ' 1, the next 2, and so on. Numbers are not reused. If rows 1, 2 and 3 exist and row 2
            ' is removed, the next new row still gets 4. This column is not the key; lookups by
            ' code go through Codice.
            dcSys_Identity.AutoIncrement = True
            dcSys_Identity.AutoIncrementSeed = 1
            dcSys_Identity.AutoIncrementStep = 1
            Me.Columns.Add(dcSys_Identity)

            ' Passing True makes Codice the table's primary key, so ADO.NET also sets AllowDBNull
            ' to False on it. A row with a null Codice is rejected. While the DataSet's
            ' EnforceConstraints is True, a second row with an existing Codice raises a
            ' ConstraintException. Under the default CaseSensitive of False, "ab" and "AB" count
            ' as the same code. The constraint names dcCodice, so it must stay after that column
            ' is added to this table; adding it first would throw.
            Me.Constraints.Add(New UniqueConstraint("Uqc750_223", New DataColumn() {dcCodice}, True))
        End Sub

        ''' <summary>
        ''' Each accessor returns the column object stored by InitClass, not a copy. Changing
        ''' MaxLength, AllowDBNull or a similar setting on it changes the schema for every user of
        ''' this table.
        ''' </summary>
        Public ReadOnly Property FLAGColumn() As DataColumn
            Get
                Return dcFLAG
            End Get
        End Property

        Public ReadOnly Property DatVarColumn() As DataColumn
            Get
                Return dcDatVar
            End Get
        End Property

        Public ReadOnly Property OraVarColumn() As DataColumn
            Get
                Return dcOraVar
            End Get
        End Property

        Public ReadOnly Property FlagEditColumn() As DataColumn
            Get
                Return dcFlagEdit
            End Get
        End Property

        ''' <summary>
        ''' Since Codice is the primary key, Rows.Find with a code searches this column and returns
        ''' Nothing when no row has that code.
        ''' </summary>
        Public ReadOnly Property CodiceColumn() As DataColumn
            Get
                Return dcCodice
            End Get
        End Property

        Public ReadOnly Property DescrizioneColumn() As DataColumn
            Get
                Return dcDescrizione
            End Get
        End Property

        Public ReadOnly Property MaxCompColumn() As DataColumn
            Get
                Return dcMaxComp
            End Get
        End Property

        Public ReadOnly Property BaseColumn() As DataColumn
            Get
                Return dcBase
            End Get
        End Property

        Public ReadOnly Property ImpQuadroCompilatoColumn() As DataColumn
            Get
                Return dcImpQuadroCompilato
            End Get
        End Property

        Public ReadOnly Property QuoFissa_StudiColumn() As DataColumn
            Get
                Return dcQuoFissa_Studi
            End Get
        End Property

        Public ReadOnly Property ImpInvioDichReddColumn() As DataColumn
            Get
                Return dcImpInvioDichRedd
            End Get
        End Property

        Public ReadOnly Property ImpInvioDichIrapColumn() As DataColumn
            Get
                Return dcImpInvioDichIrap
            End Get
        End Property

        Public ReadOnly Property IrapIAccColumn() As DataColumn
            Get
                Return dcIrapIAcc
            End Get
        End Property

        Public ReadOnly Property IrapIIAccColumn() As DataColumn
            Get
                Return dcIrapIIAcc
            End Get
        End Property

        Public ReadOnly Property EticaIAccColumn() As DataColumn
            Get
                Return dcEticaIAcc
            End Get
        End Property

        Public ReadOnly Property EticaIIAccColumn() As DataColumn
            Get
                Return dcEticaIIAcc
            End Get
        End Property

        Public ReadOnly Property ImpIVAFEIAccColumn() As DataColumn
            Get
                Return dcImpIVAFEIAcc
            End Get
        End Property

        Public ReadOnly Property ImpIVAFEIIAccColumn() As DataColumn
            Get
                Return dcImpIVAFEIIAcc
            End Get
        End Property

        Public ReadOnly Property ImpIVIEIAccColumn() As DataColumn
            Get
                Return dcImpIVIEIAcc
            End Get
        End Property

        Public ReadOnly Property ImpIVIEIIAccColumn() As DataColumn
            Get
                Return dcImpIVIEIIAcc
            End Get
        End Property

        Public ReadOnly Property N1_E_DaColumn() As DataColumn
            Get
                Return dcN1_E_Da
            End Get
        End Property

        Public ReadOnly Property N1_E_AColumn() As DataColumn
            Get
                Return dcN1_E_A
            End Get
        End Property

        Public ReadOnly Property N1_E_ImportoColumn() As DataColumn
            Get
                Return dcN1_E_Importo
            End Get
        End Property

        Public ReadOnly Property N1_PercColumn() As DataColumn
            Get
                Return dcN1_Perc
            End Get
        End Property

        Public ReadOnly Property N1_E_MassimoColumn() As DataColumn
            Get
                Return dcN1_E_Massimo
            End Get
        End Property

        Public ReadOnly Property N2_E_DaColumn() As DataColumn
            Get
                Return dcN2_E_Da
            End Get
        End Property

        Public ReadOnly Property N2_E_AColumn() As DataColumn
            Get
                Return dcN2_E_A
            End Get
        End Property

        Public ReadOnly Property N2_E_ImportoColumn() As DataColumn
            Get
                Return dcN2_E_Importo
            End Get
        End Property

        Public ReadOnly Property N2_PercColumn() As DataColumn
            Get
                Return dcN2_Perc
            End Get
        End Property

        Public ReadOnly Property N2_E_MassimoColumn() As DataColumn
            Get
                Return dcN2_E_Massimo
            End Get
        End Property

        Public ReadOnly Property N3_E_DaColumn() As DataColumn
            Get
                Return dcN3_E_Da
            End Get
        End Property

        Public ReadOnly Property N3_E_AColumn() As DataColumn
            Get
                Return dcN3_E_A
            End Get
        End Property

        Public ReadOnly Property N3_E_ImportoColumn() As DataColumn
            Get
                Return dcN3_E_Importo
            End Get
        End Property

        Public ReadOnly Property N3_PercColumn() As DataColumn
            Get
                Return dcN3_Perc
            End Get
        End Property

        Public ReadOnly Property N3_E_MassimoColumn() As DataColumn
            Get
                Return dcN3_E_Massimo
            End Get
        End Property

        Public ReadOnly Property N4_E_DaColumn() As DataColumn
            Get
                Return dcN4_E_Da
            End Get
        End Property

        Public ReadOnly Property N4_E_AColumn() As DataColumn
            Get
                Return dcN4_E_A
            End Get
        End Property

        Public ReadOnly Property N4_E_ImportoColumn() As DataColumn
            Get
                Return dcN4_E_Importo
            End Get
        End Property

        Public ReadOnly Property N4_PercColumn() As DataColumn
            Get
                Return dcN4_Perc
            End Get
        End Property

        Public ReadOnly Property N4_E_MassimoColumn() As DataColumn
            Get
                Return dcN4_E_Massimo
            End Get
        End Property

        Public ReadOnly Property N5_E_DaColumn() As DataColumn
            Get
                Return dcN5_E_Da
            End Get
        End Property

        Public ReadOnly Property N5_E_AColumn() As DataColumn
            Get
                Return dcN5_E_A
            End Get
        End Property

        Public ReadOnly Property N5_E_ImportoColumn() As DataColumn
            Get
                Return dcN5_E_Importo
            End Get
        End Property

        Public ReadOnly Property N5_PercColumn() As DataColumn
            Get
                Return dcN5_Perc
            End Get
        End Property

        Public ReadOnly Property N5_E_MassimoColumn() As DataColumn
            Get
                Return dcN5_E_Massimo
            End Get
        End Property

        Public ReadOnly Property N6_E_DaColumn() As DataColumn
            Get
                Return dcN6_E_Da
            End Get
        End Property

        Public ReadOnly Property N6_E_AColumn() As DataColumn
            Get
                Return dcN6_E_A
            End Get
        End Property

        Public ReadOnly Property N6_E_ImportoColumn() As DataColumn
            Get
                Return dcN6_E_Importo
            End Get
        End Property

        Public ReadOnly Property N6_PercColumn() As DataColumn
            Get
                Return dcN6_Perc
            End Get
        End Property

    End Class

#End Region

#End Region

End Class
