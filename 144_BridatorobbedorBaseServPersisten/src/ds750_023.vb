Partial Public Class ds750_023
  Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

  Partial Public Class _750_023DataTable
    Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
    Implements System.Collections.IEnumerable

    ''' <summary>
    ''' Builds every column of the table and then the key constraint. The order of the Columns.Add
    ''' calls sets each column's Ordinal. Code that reads by position or through ItemArray depends
    ''' on this sequence, and inserting a column in the middle shifts the ordinal of every column
    ''' after it. The name strings are what name-based lookup, XML and adapter mappings match on,
    ''' so renaming one breaks those matches. MappingType.Element writes each value as a child
    ''' element when the data set is serialized to XML.
    ''' </summary>
    Private Sub InitClass()
      Me.dcFLAG = New System.Data.DataColumn("FLAG", GetType(String), Nothing, System.Data.MappingType.Element)
      ' MaxLength is enforced on string columns. Assigning a longer string throws an
      ' ArgumentException instead of truncating, so FLAG holds at most one character.
      Me.dcFLAG.MaxLength = 1
      MyBase.Columns.Add(Me.dcFLAG)

      ' DatVar, OraVar and DataScad keep their values as fixed-length text rather than DateTime.
      ' Sorting and comparison on them are therefore string comparisons, and any parsing is left
      ' to callers.
      Me.dcDatVar = New System.Data.DataColumn("DatVar", GetType(String), Nothing, System.Data.MappingType.Element)
      Me.dcDatVar.MaxLength = 6
      MyBase.Columns.Add(Me.dcDatVar)

      Me.dcOraVar = New System.Data.DataColumn("OraVar", GetType(String), Nothing, System.Data.MappingType.Element)
      Me.dcOraVar.MaxLength = 4
      MyBase.Columns.Add(Me.dcOraVar)

      Me.dcFlagEdit = New System.Data.DataColumn("FlagEdit", GetType(String), Nothing, System.Data.MappingType.Element)
      Me.dcFlagEdit.MaxLength = 1
      MyBase.Columns.Add(Me.dcFlagEdit)

      ' ChiavePadre is capped at four characters and ChiaveCustom at three. Both are part of the
      ' primary key built at the end of this method, so neither may be DBNull once the
      ' constraint is in place.
      Me.dcChiavePadre = New System.Data.DataColumn("ChiavePadre", GetType(String), Nothing, System.Data.MappingType.Element)
      Me.dcChiavePadre.MaxLength = 4
      ' ExtendedProperties is a free-form bag that ADO.NET itself does not act on. This entry
      ' only marks the column for code that reads it. It has no effect on PrimaryKey or on
      ' uniqueness, which come solely from the constraint at the end of this method.
      Me.dcChiavePadre.ExtendedProperties.Add("PK", True)
      MyBase.Columns.Add(Me.dcChiavePadre)

      Me.dcChiaveCustom = New System.Data.DataColumn("ChiaveCustom", GetType(String), Nothing, System.Data.MappingType.Element)
      Me.dcChiaveCustom.MaxLength = 3
      Me.dcChiaveCustom.ExtendedProperties.Add("PK", True)
      MyBase.Columns.Add(Me.dcChiaveCustom)

      Me.dcForzaQuadro = New System.Data.DataColumn("ForzaQuadro", GetType(String), Nothing, System.Data.MappingType.Element)
      Me.dcForzaQuadro.MaxLength = 1
      MyBase.Columns.Add(Me.dcForzaQuadro)

      ' Calc_Q, NumMod_III, Q14NumRate, NumMod_VIB and NumMod_XIX are Short and accept only
      ' values from -32768 to 32767. Storing anything outside that range fails on assignment.
      Me.dcCalc_Q = New System.Data.DataColumn("Calc_Q", GetType(Short), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcCalc_Q)

      ' Amount columns are Long and carry whole units only; fractional values exist only in the
      ' Decimal columns. No value-type column here except Sys_Identity and Sys_NumDic sets
      ' AllowDBNull to False. A new row therefore holds DBNull in every one of them until
      ' assigned, and readers must check IsNull before converting.
      Me.dcQ1 = New System.Data.DataColumn("Q1", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ1)

      Me.dcPlusvCaf = New System.Data.DataColumn("PlusvCaf", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcPlusvCaf)

      Me.dcTotPlusv = New System.Data.DataColumn("TotPlusv", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcTotPlusv)

      Me.dcImpSosDov = New System.Data.DataColumn("ImpSosDov", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcImpSosDov)

      Me.dcCredImpr = New System.Data.DataColumn("CredImpr", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcCredImpr)

      Me.dcImpSosVers = New System.Data.DataColumn("ImpSosVers", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcImpSosVers)

      Me.dcNumMod_III = New System.Data.DataColumn("NumMod_III", GetType(Short), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcNumMod_III)

      Me.dcQ13c1 = New System.Data.DataColumn("Q13c1", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ13c1)

      Me.dcQ13c2 = New System.Data.DataColumn("Q13c2", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ13c2)

      Me.dcQ14NumRate = New System.Data.DataColumn("Q14NumRate", GetType(Short), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ14NumRate)

      Me.dcQ14 = New System.Data.DataColumn("Q14", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ14)

      ' Each instalment has three Decimal columns: the base column, Int and Tot. Nothing in this
      ' table ties Tot to the other two, since no Expression is set. Keeping them consistent is
      ' up to the code that fills them.
      Me.dcQ14IIRata = New System.Data.DataColumn("Q14IIRata", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ14IIRata)

      Me.dcQ14IIRataInt = New System.Data.DataColumn("Q14IIRataInt", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ14IIRataInt)

      Me.dcQ14IIRataTot = New System.Data.DataColumn("Q14IIRataTot", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ14IIRataTot)

      Me.dcQ14IIIRata = New System.Data.DataColumn("Q14IIIRata", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ14IIIRata)

      Me.dcQ14IIIRataInt = New System.Data.DataColumn("Q14IIIRataInt", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ14IIIRataInt)

      Me.dcQ14IIIRataTot = New System.Data.DataColumn("Q14IIIRataTot", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ14IIIRataTot)

      Me.dcQ14IVRata = New System.Data.DataColumn("Q14IVRata", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ14IVRata)

      Me.dcQ14IVRataInt = New System.Data.DataColumn("Q14IVRataInt", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ14IVRataInt)

      Me.dcQ14IVRataTot = New System.Data.DataColumn("Q14IVRataTot", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ14IVRataTot)

      Me.dcQ14VRata = New System.Data.DataColumn("Q14VRata", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ14VRata)

      Me.dcQ14VRataInt = New System.Data.DataColumn("Q14VRataInt", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ14VRataInt)

      Me.dcQ14VRataTot = New System.Data.DataColumn("Q14VRataTot", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ14VRataTot)

      Me.dcQ15c1 = New System.Data.DataColumn("Q15c1", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ15c1)

      Me.dcQ15c2 = New System.Data.DataColumn("Q15c2", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ15c2)

      Me.dcQ15c3 = New System.Data.DataColumn("Q15c3", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ15c3)

      Me.dcQ15c4 = New System.Data.DataColumn("Q15c4", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ15c4)

      Me.dcQ15c5 = New System.Data.DataColumn("Q15c5", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ15c5)

      Me.dcQ15c6 = New System.Data.DataColumn("Q15c6", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ15c6)

      Me.dcQ15c7 = New System.Data.DataColumn("Q15c7", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ15c7)

      Me.dcQ16c3 = New System.Data.DataColumn("Q16c3", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ16c3)

      Me.dcQ16c4 = New System.Data.DataColumn("Q16c4", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ16c4)

      Me.dcQ16c5 = New System.Data.DataColumn("Q16c5", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ16c5)

      Me.dcQ16c6 = New System.Data.DataColumn("Q16c6", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ16c6)

      Me.dcQ16c7 = New System.Data.DataColumn("Q16c7", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ16c7)

      Me.dcQ17c1 = New System.Data.DataColumn("Q17c1", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ17c1)

      Me.dcQ17c2 = New System.Data.DataColumn("Q17c2", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ17c2)

      Me.dcQ17c3 = New System.Data.DataColumn("Q17c3", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ17c3)

      Me.dcQ17c4 = New System.Data.DataColumn("Q17c4", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ17c4)

      Me.dcQ17c5 = New System.Data.DataColumn("Q17c5", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ17c5)

      Me.dcQ17c6 = New System.Data.DataColumn("Q17c6", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ17c6)

      Me.dcQ17c7 = New System.Data.DataColumn("Q17c7", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ17c7)

      Me.dcQ18c1 = New System.Data.DataColumn("Q18c1", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ18c1)

      Me.dcQ18c2 = New System.Data.DataColumn("Q18c2", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ18c2)

      Me.dcQ18c3 = New System.Data.DataColumn("Q18c3", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ18c3)

      Me.dcQ18ImpSost = New System.Data.DataColumn("Q18ImpSost", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ18ImpSost)

      Me.dcQ18ImpSostPrec = New System.Data.DataColumn("Q18ImpSostPrec", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ18ImpSostPrec)

      Me.dcQ19 = New System.Data.DataColumn("Q19", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ19)

      Me.dcQ19IIRata = New System.Data.DataColumn("Q19IIRata", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ19IIRata)

      Me.dcQ19IIRataInt = New System.Data.DataColumn("Q19IIRataInt", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ19IIRataInt)

      Me.dcQ19IIRataTot = New System.Data.DataColumn("Q19IIRataTot", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ19IIRataTot)

      Me.dcQ19IIIRata = New System.Data.DataColumn("Q19IIIRata", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ19IIIRata)

      Me.dcQ19IIIRataInt = New System.Data.DataColumn("Q19IIIRataInt", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ19IIIRataInt)

      Me.dcQ19IIIRataTot = New System.Data.DataColumn("Q19IIIRataTot", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ19IIIRataTot)

      Me.dcQ21c1 = New System.Data.DataColumn("Q21c1", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ21c1)

      Me.dcQ21c2 = New System.Data.DataColumn("Q21c2", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ21c2)

      Me.dcQ21c3 = New System.Data.DataColumn("Q21c3", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ21c3)

      Me.dcQ21c4 = New System.Data.DataColumn("Q21c4", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ21c4)

      Me.dcQ21c5 = New System.Data.DataColumn("Q21c5", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ21c5)

      Me.dcQ22c1 = New System.Data.DataColumn("Q22c1", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ22c1)

      Me.dcQ22c2 = New System.Data.DataColumn("Q22c2", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ22c2)

      Me.dcQ22c3 = New System.Data.DataColumn("Q22c3", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ22c3)

      Me.dcQ22c5 = New System.Data.DataColumn("Q22c5", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ22c5)

      Me.dcQ23 = New System.Data.DataColumn("Q23", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ23)

      Me.dcQ24 = New System.Data.DataColumn("Q24", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ24)

      Me.dcQ24IIRata = New System.Data.DataColumn("Q24IIRata", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ24IIRata)

      Me.dcQ24IIRataInt = New System.Data.DataColumn("Q24IIRataInt", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ24IIRataInt)

      Me.dcQ24IIRataTot = New System.Data.DataColumn("Q24IIRataTot", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ24IIRataTot)

      Me.dcQ24IIIRata = New System.Data.DataColumn("Q24IIIRata", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ24IIIRata)

      Me.dcQ24IIIRataInt = New System.Data.DataColumn("Q24IIIRataInt", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ24IIIRataInt)

      Me.dcQ24IIIRataTot = New System.Data.DataColumn("Q24IIIRataTot", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ24IIIRataTot)

      Me.dcQ25c1 = New System.Data.DataColumn("Q25c1", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ25c1)

      Me.dcQ25c2 = New System.Data.DataColumn("Q25c2", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ25c2)

      Me.dcQ25c3 = New System.Data.DataColumn("Q25c3", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ25c3)

      Me.dcQ25c4 = New System.Data.DataColumn("Q25c4", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ25c4)

      Me.dcQ25c5 = New System.Data.DataColumn("Q25c5", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ25c5)

      Me.dcQ25c6 = New System.Data.DataColumn("Q25c6", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ25c6)

      Me.dcNumMod_VIB = New System.Data.DataColumn("NumMod_VIB", GetType(Short), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcNumMod_VIB)

      Me.dcTotImpVI_Ires = New System.Data.DataColumn("TotImpVI_Ires", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcTotImpVI_Ires)

      Me.dcTotImpVI_Irap = New System.Data.DataColumn("TotImpVI_Irap", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcTotImpVI_Irap)

      Me.dcQ28MaggValRed = New System.Data.DataColumn("Q28MaggValRed", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ28MaggValRed)

      Me.dcQ28MaggValIrap = New System.Data.DataColumn("Q28MaggValIrap", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ28MaggValIrap)

      ' Rate columns are Decimal with no scale set, so they keep every digit that is assigned.
      ' No rounding happens at this level.
      Me.dcQ28AliqIrap = New System.Data.DataColumn("Q28AliqIrap", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ28AliqIrap)

      Me.dcQ28ImpIrap = New System.Data.DataColumn("Q28ImpIrap", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ28ImpIrap)

      Me.dcQ28AliqMaggIrap = New System.Data.DataColumn("Q28AliqMaggIrap", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ28AliqMaggIrap)

      Me.dcQ28ImpMaggIrap = New System.Data.DataColumn("Q28ImpMaggIrap", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ28ImpMaggIrap)

      Me.dcQ28Tot = New System.Data.DataColumn("Q28Tot", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ28Tot)

      Me.dcQ49Redd = New System.Data.DataColumn("Q49Redd", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ49Redd)

      Me.dcQ49Imposta = New System.Data.DataColumn("Q49Imposta", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ49Imposta)

      Me.dcQ49EccPrec = New System.Data.DataColumn("Q49EccPrec", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ49EccPrec)

      Me.dcQ49EccF24 = New System.Data.DataColumn("Q49EccF24", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ49EccF24)

      ' In the Q49 group only the IAcc and IIAcc columns are Decimal. The others are Long, so
      ' arithmetic that combines them must convert between the two types.
      Me.dcQ49IAccdovuto = New System.Data.DataColumn("Q49IAccdovuto", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ49IAccdovuto)

      Me.dcQ49IAccver = New System.Data.DataColumn("Q49IAccver", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ49IAccver)

      Me.dcQ49IIAccdovuto = New System.Data.DataColumn("Q49IIAccdovuto", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ49IIAccdovuto)

      Me.dcQ49IIAccver = New System.Data.DataColumn("Q49IIAccver", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ49IIAccver)

      Me.dcQ49Acconto = New System.Data.DataColumn("Q49Acconto", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ49Acconto)

      Me.dcQ49ImpDeb = New System.Data.DataColumn("Q49ImpDeb", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ49ImpDeb)

      Me.dcQ49ImpCre = New System.Data.DataColumn("Q49ImpCre", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ49ImpCre)

      Me.dcNumMod_XIX = New System.Data.DataColumn("NumMod_XIX", GetType(Short), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcNumMod_XIX)

      Me.dcQ69ImpCod1 = New System.Data.DataColumn("Q69ImpCod1", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ69ImpCod1)

      Me.dcProventiNoleggio = New System.Data.DataColumn("ProventiNoleggio", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcProventiNoleggio)

      Me.dcImpostaNoleggio = New System.Data.DataColumn("ImpostaNoleggio", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcImpostaNoleggio)

      Me.dcQ94ValNor = New System.Data.DataColumn("Q94ValNor", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ94ValNor)

      Me.dcQ94CosFis = New System.Data.DataColumn("Q94CosFis", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ94CosFis)

      Me.dcQ94Differ = New System.Data.DataColumn("Q94Differ", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ94Differ)

      Me.dcQ95ValNor = New System.Data.DataColumn("Q95ValNor", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ95ValNor)

      Me.dcQ95CosFis = New System.Data.DataColumn("Q95CosFis", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ95CosFis)

      Me.dcQ95Differ = New System.Data.DataColumn("Q95Differ", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ95Differ)

      Me.dcQ96Impon = New System.Data.DataColumn("Q96Impon", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ96Impon)

      ' Q96SocNoOp is the only string column among the amounts. Like FLAG, it refuses any value
      ' longer than one character.
      Me.dcQ96SocNoOp = New System.Data.DataColumn("Q96SocNoOp", GetType(String), Nothing, System.Data.MappingType.Element)
      Me.dcQ96SocNoOp.MaxLength = 1
      MyBase.Columns.Add(Me.dcQ96SocNoOp)

      Me.dcQ96ImpSos = New System.Data.DataColumn("Q96ImpSos", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ96ImpSos)

      Me.dcQ97Impon = New System.Data.DataColumn("Q97Impon", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ97Impon)

      Me.dcQ97ImpSos = New System.Data.DataColumn("Q97ImpSos", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ97ImpSos)

      Me.dcDataScad = New System.Data.DataColumn("DataScad", GetType(String), Nothing, System.Data.MappingType.Element)
      Me.dcDataScad.MaxLength = 8
      MyBase.Columns.Add(Me.dcDataScad)

      Me.dcQ98UtilieRis = New System.Data.DataColumn("Q98UtilieRis", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ98UtilieRis)

      Me.dcQ98ImpSost = New System.Data.DataColumn("Q98ImpSost", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ98ImpSost)

      Me.dcQ110ValMagg = New System.Data.DataColumn("Q110ValMagg", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ110ValMagg)

      Me.dcQ110Imp = New System.Data.DataColumn("Q110Imp", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ110Imp)

      Me.dcQ110Aliq = New System.Data.DataColumn("Q110Aliq", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ110Aliq)

      Me.dcQ111ValMagg = New System.Data.DataColumn("Q111ValMagg", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ111ValMagg)

      Me.dcQ111ValElim = New System.Data.DataColumn("Q111ValElim", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ111ValElim)

      Me.dcQ111Diff = New System.Data.DataColumn("Q111Diff", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ111Diff)

      Me.dcQ111Imp = New System.Data.DataColumn("Q111Imp", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ111Imp)

      Me.dcQ112ValIscr = New System.Data.DataColumn("Q112ValIscr", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ112ValIscr)

      Me.dcQ112Imp = New System.Data.DataColumn("Q112Imp", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ112Imp)

      Me.dcQ112ImpDaVers = New System.Data.DataColumn("Q112ImpDaVers", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ112ImpDaVers)

      ' The Q112 instalment columns are Decimal, while Q112ImpDaVers and the other Q112 amounts
      ' are Long.
      Me.dcQ112IRataDaVers = New System.Data.DataColumn("Q112IRataDaVers", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ112IRataDaVers)

      Me.dcQ112IIRataDaVers = New System.Data.DataColumn("Q112IIRataDaVers", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcQ112IIRataDaVers)

      ' Sys_NumArc holds at most three characters and is part of the unique key built at the end
      ' of this method, although it has no "PK" entry in ExtendedProperties.
      Me.dcSys_NumArc = New System.Data.DataColumn("Sys_NumArc", GetType(String), Nothing, System.Data.MappingType.Element)
      Me.dcSys_NumArc.MaxLength = 3
      MyBase.Columns.Add(Me.dcSys_NumArc)

      ' AutoIncrement alone does not make values unique. Unique is not set and this column is
      ' outside the key constraint, so an explicitly assigned duplicate is accepted.
      Me.dcSys_Identity = New System.Data.DataColumn("Sys_Identity", GetType(Integer), Nothing, System.Data.MappingType.Element)
      Me.dcSys_Identity.AllowDBNull = False
      ' AutoIncrement fills this column when a row is created from this table, counting 1, 2, 3
      ' and so on within one table instance. The numbering lives in memory and starts again at 1
      ' in a new instance. A value assigned explicitly or loaded from elsewhere replaces the
      ' generated one.
      Me.dcSys_Identity.AutoIncrement = True
      Me.dcSys_Identity.AutoIncrementSeed = 1
      Me.dcSys_Identity.AutoIncrementStep = 1
      MyBase.Columns.Add(Me.dcSys_Identity)

      Me.dcSys_NumDic = New System.Data.DataColumn("Sys_NumDic", GetType(Integer), Nothing, System.Data.MappingType.Element)
      ' AllowDBNull is False and no default is set, so callers must assign Sys_NumDic before the
      ' row is added to Rows. A row left at DBNull here is refused with a
      ' NoNullAllowedException. Sys_Identity does not need this because AutoIncrement fills it.
      Me.dcSys_NumDic.AllowDBNull = False
      MyBase.Columns.Add(Me.dcSys_NumDic)

      ' Adding this constraint with isPrimaryKey True makes ChiavePadre, ChiaveCustom and
      ' Sys_NumArc the table's primary key, which also sets AllowDBNull to False on all three.
      ' From then on a row whose three values all match an existing row is refused with a
      ' ConstraintException. For example, adding ("0001", "001", "001") a second time fails,
      ' while ("0001", "001", "002") is accepted. String comparison here follows the table's
      ' CaseSensitive setting. The constraint must come after the three Columns.Add calls,
      ' because a constraint can only reference columns already in this table.
      Me.Constraints.Add(New System.Data.UniqueConstraint("Uqc750_023", New System.Data.DataColumn() {Me.dcChiavePadre, Me.dcChiaveCustom, Me.dcSys_NumArc}, True))
    End Sub

    ''' <summary>
    ''' Returns the column object created in InitClass, or Nothing if read before InitClass has
    ''' run. Going through these properties instead of name strings lets the compiler catch a
    ''' renamed column in calling code.
    ''' </summary>
    Public ReadOnly Property FLAGColumn() As System.Data.DataColumn
      Get
        Return Me.dcFLAG
      End Get
    End Property

    Public ReadOnly Property DatVarColumn() As System.Data.DataColumn
      Get
        Return Me.dcDatVar
      End Get
    End Property

    Public ReadOnly Property OraVarColumn() As System.Data.DataColumn
      Get
        Return Me.dcOraVar
      End Get
    End Property

    Public ReadOnly Property FlagEditColumn() As System.Data.DataColumn
      Get
        Return Me.dcFlagEdit
      End Get
    End Property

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

    Public ReadOnly Property ForzaQuadroColumn() As System.Data.DataColumn
      Get
        Return Me.dcForzaQuadro
      End Get
    End Property

    Public ReadOnly Property Calc_QColumn() As System.Data.DataColumn
      Get
        Return Me.dcCalc_Q
      End Get
    End Property

    Public ReadOnly Property Q1Column() As System.Data.DataColumn
      Get
        Return Me.dcQ1
      End Get
    End Property

    Public ReadOnly Property PlusvCafColumn() As System.Data.DataColumn
      Get
        Return Me.dcPlusvCaf
      End Get
    End Property

    Public ReadOnly Property TotPlusvColumn() As System.Data.DataColumn
      Get
        Return Me.dcTotPlusv
      End Get
    End Property

    Public ReadOnly Property ImpSosDovColumn() As System.Data.DataColumn
      Get
        Return Me.dcImpSosDov
      End Get
    End Property

    Public ReadOnly Property CredImprColumn() As System.Data.DataColumn
      Get
        Return Me.dcCredImpr
      End Get
    End Property

    Public ReadOnly Property ImpSosVersColumn() As System.Data.DataColumn
      Get
        Return Me.dcImpSosVers
      End Get
    End Property

    Public ReadOnly Property NumMod_IIIColumn() As System.Data.DataColumn
      Get
        Return Me.dcNumMod_III
      End Get
    End Property

    Public ReadOnly Property Q13c1Column() As System.Data.DataColumn
      Get
        Return Me.dcQ13c1
      End Get
    End Property

    Public ReadOnly Property Q13c2Column() As System.Data.DataColumn
      Get
        Return Me.dcQ13c2
      End Get
    End Property

    Public ReadOnly Property Q14NumRateColumn() As System.Data.DataColumn
      Get
        Return Me.dcQ14NumRate
      End Get
    End Property

    Public ReadOnly Property Q14Column() As System.Data.DataColumn
      Get
        Return Me.dcQ14
      End Get
    End Property

    Public ReadOnly Property Q14IIRataColumn() As System.Data.DataColumn
      Get
        Return Me.dcQ14IIRata
      End Get
    End Property

    Public ReadOnly Property Q14IIRataIntColumn() As System.Data.DataColumn
      Get
        Return Me.dcQ14IIRataInt
      End Get
    End Property

    Public ReadOnly Property Q14IIRataTotColumn() As System.Data.DataColumn
      Get
        Return Me.dcQ14IIRataTot
      End Get
    End Property

    Public ReadOnly Property Q14IIIRataColumn() As System.Data.DataColumn
      Get
        Return Me.dcQ14IIIRata
      End Get
    End Property

    Public ReadOnly Property Q14IIIRataIntColumn() As System.Data.DataColumn
      Get
        Return Me.dcQ14IIIRataInt
      End Get
    End Property

    Public ReadOnly Property Q14IIIRataTotColumn() As System.Data.DataColumn
      Get
        Return Me.dcQ14IIIRataTot
      End Get
    End Property

    Public ReadOnly Property Q14IVRataColumn() As System.Data.DataColumn
      Get
        Return Me.dcQ14IVRata
      End Get
    End Property

    Public ReadOnly Property Q14IVRataIntColumn() As System.Data.DataColumn
      Get
        Return Me.dcQ14IVRataInt
      End Get
    End Property

    Public ReadOnly Property Q14IVRataTotColumn() As System.Data.DataColumn
      Get
        Return Me.dcQ14IVRataTot
      End Get
    End Property

    Public ReadOnly Property Q14VRataColumn() As System.Data.DataColumn
      Get
        Return Me.dcQ14VRata
      End Get
    End Property

    Public ReadOnly Property Q14VRataIntColumn() As System.Data.DataColumn
      Get
        Return Me.dcQ14VRataInt
      End Get
    End Property

    Public ReadOnly Property Q14VRataTotColumn() As System.Data.DataColumn
      Get
        Return Me.dcQ14VRataTot
      End Get
    End Property

    Public ReadOnly Property Q15c1Column() As System.Data.DataColumn
      Get
        Return Me.dcQ15c1
      End Get
    End Property

    Public ReadOnly Property Q15c2Column() As System.Data.DataColumn
      Get
        Return Me.dcQ15c2
      End Get
    End Property

    Public ReadOnly Property Q15c3Column() As System.Data.DataColumn
      Get
        Return Me.dcQ15c3
      End Get
    End Property

    Public ReadOnly Property Q15c4Column() As System.Data.DataColumn
      Get
        Return Me.dcQ15c4
      End Get
    End Property

    Public ReadOnly Property Q15c5Column() As System.Data.DataColumn
      Get
        Return Me.dcQ15c5
      End Get
    End Property

    Public ReadOnly Property Q15c6Column() As System.Data.DataColumn
      Get
        Return Me.dcQ15c6
      End Get
    End Property

    Public ReadOnly Property Q15c7Column() As System.Data.DataColumn
      Get
        Return Me.dcQ15c7
      End Get
    End Property

    Public ReadOnly Property Q16c3Column() As System.Data.DataColumn
      Get
        Return Me.dcQ16c3
      End Get
    End Property

    Public ReadOnly Property Q16c4Column() As System.Data.DataColumn
      Get
        Return Me.dcQ16c4
      End Get
    End Property

  End Class

End Class
