Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Collections

Imports Microsoft.VisualBasic
Imports System.ComponentModel
Imports System.Data.SqlTypes
Imports Bridator.Framework.Base.Serv_DefBase


Partial Public Class ds750_109
    Inherits DataSetBase
    
	
	Partial Public Class _750_109DataTable
		Inherits DataTableBase
		Implements IEnumerable 
		
		#Region "Costruttori"
			
		''' <summary>
		''' Builds the schema. Each column is created, given bridator limits and added to the table in
		''' turn, and the unique key is declared after the last column. Adding a column with a name
		''' already in the table throws. Run this once per table instance.
		''' </summary>
		Private Sub InitClass()
		
			' The expression argument is Nothing throughout, so every column, including the Calc_
			' ones, stores values and is never computed by ADO.NET. MappingType.Element writes
			' each column as an XML element when the data is serialized. Columns not marked
			' otherwise allow DBNull, so unset fields read as DBNull rather than zero or an empty
			' string.
			dcFLAG = New System.Data.DataColumn("FLAG",GetType(System.String),Nothing, System.Data.MappingType.Element)
			' MaxLength applies only to string columns. Assigning a longer value throws instead of
			' truncating, so FLAG accepts at most one character.
			dcFLAG.MaxLength = 1
			Me.Columns.Add(dcFLAG)
			
			
			' DatVar is held as a string of at most 6 characters and OraVar as at most 4. They are
			' not DateTime columns, so ADO.NET does no date checking or conversion on them.
			dcDatVar = New System.Data.DataColumn("DatVar",GetType(System.String),Nothing, System.Data.MappingType.Element)
			dcDatVar.MaxLength = 6
			Me.Columns.Add(dcDatVar)
			
			
			dcOraVar = New System.Data.DataColumn("OraVar",GetType(System.String),Nothing, System.Data.MappingType.Element)
			dcOraVar.MaxLength = 4
			Me.Columns.Add(dcOraVar)
			
			
			dcFlagEdit = New System.Data.DataColumn("FlagEdit",GetType(System.String),Nothing, System.Data.MappingType.Element)
			dcFlagEdit.MaxLength = 1
			Me.Columns.Add(dcFlagEdit)
			
			
			dcChiavePadre = New System.Data.DataColumn("ChiavePadre",GetType(System.String),Nothing, System.Data.MappingType.Element)
			dcChiavePadre.MaxLength = 4
			' The "PK" entry is only an extended property. ADO.NET enforces nothing from it;
			' uniqueness comes from the constraint at the end of this method.
			dcChiavePadre.ExtendedProperties.Add("PK", true)
			Me.Columns.Add(dcChiavePadre)
			
			
			' ChiaveCustom allows at most 3 characters. Together with ChiavePadre (4) and
			' Sys_NumArc (3), the key holds at most 10 characters.
			dcChiaveCustom = New System.Data.DataColumn("ChiaveCustom",GetType(System.String),Nothing, System.Data.MappingType.Element)
			dcChiaveCustom.MaxLength = 3
			dcChiaveCustom.ExtendedProperties.Add("PK", true)
			Me.Columns.Add(dcChiaveCustom)
			
			
			' Calc_ columns are Int16 values stored with the row, from -32768 to 32767. Assigning
			' a value outside that range throws.
			dcCalc_T = New System.Data.DataColumn("Calc_T",GetType(System.Int16),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcCalc_T)
			
			
			dcForzaQuadro = New System.Data.DataColumn("ForzaQuadro",GetType(System.String),Nothing, System.Data.MappingType.Element)
			dcForzaQuadro.MaxLength = 1
			Me.Columns.Add(dcForzaQuadro)
			
			
			' Amount lines are Int64, so they hold whole numbers only. A fractional value assigned
			' here is converted to an integer rather than stored with bridator decimals.
			dcT1DiCui = New System.Data.DataColumn("T1DiCui",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT1DiCui)
			
			
			dcT1 = New System.Data.DataColumn("T1",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT1)
			
			
			dcT2DiCui = New System.Data.DataColumn("T2DiCui",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT2DiCui)
			
			
			' T2CostoRid and T2CostoAff are one-character strings, while T22CostoAff is an Int16.
			' Code that moves values between the T2 and T22 groups must convert between the two
			' types.
			dcT2CostoRid = New System.Data.DataColumn("T2CostoRid",GetType(System.String),Nothing, System.Data.MappingType.Element)
			dcT2CostoRid.MaxLength = 1
			Me.Columns.Add(dcT2CostoRid)
			
			
			dcT2CostoAff = New System.Data.DataColumn("T2CostoAff",GetType(System.String),Nothing, System.Data.MappingType.Element)
			dcT2CostoAff.MaxLength = 1
			Me.Columns.Add(dcT2CostoAff)
			
			
			dcT2 = New System.Data.DataColumn("T2",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT2)
			
			
			dcT3Minusv = New System.Data.DataColumn("T3Minusv",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT3Minusv)
			
			
			dcT3 = New System.Data.DataColumn("T3",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT3)
			
			
			dcCalc_T4 = New System.Data.DataColumn("Calc_T4",GetType(System.Int16),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcCalc_T4)
			
			
			dcT4 = New System.Data.DataColumn("T4",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT4)
			
			
			dcT4AltroC2 = New System.Data.DataColumn("T4AltroC2",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT4AltroC2)
			
			
			dcT4AltroC3 = New System.Data.DataColumn("T4AltroC3",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT4AltroC3)
			
			
			dcT5DiCui = New System.Data.DataColumn("T5DiCui",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT5DiCui)
			
			
			dcT5 = New System.Data.DataColumn("T5",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT5)
			
			
			dcT6 = New System.Data.DataColumn("T6",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT6)
			
			
			dcT7 = New System.Data.DataColumn("T7",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT7)
			
			
			dcT8 = New System.Data.DataColumn("T8",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT8)
			
			
			dcT10 = New System.Data.DataColumn("T10",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT10)
			
			
			dcT11 = New System.Data.DataColumn("T11",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT11)
			
			
			dcT21DiCui = New System.Data.DataColumn("T21DiCui",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT21DiCui)
			
			
			dcT21DiCuiPart = New System.Data.DataColumn("T21DiCuiPart",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT21DiCuiPart)
			
			
			dcT21 = New System.Data.DataColumn("T21",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT21)
			
			
			dcT22CostoAff = New System.Data.DataColumn("T22CostoAff",GetType(System.Int16),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT22CostoAff)
			
			
			dcT22Bar = New System.Data.DataColumn("T22Bar",GetType(System.String),Nothing, System.Data.MappingType.Element)
			dcT22Bar.MaxLength = 1
			Me.Columns.Add(dcT22Bar)
			
			
			dcT22DiCui = New System.Data.DataColumn("T22DiCui",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT22DiCui)
			
			
			dcT22DiCuiPart = New System.Data.DataColumn("T22DiCuiPart",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT22DiCuiPart)
			
			
			dcT22 = New System.Data.DataColumn("T22",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT22)
			
			
			dcT23Minusv = New System.Data.DataColumn("T23Minusv",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT23Minusv)
			
			
			dcT23 = New System.Data.DataColumn("T23",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT23)
			
			
			dcCalc_T24 = New System.Data.DataColumn("Calc_T24",GetType(System.Int16),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcCalc_T24)
			
			
			dcT24 = New System.Data.DataColumn("T24",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT24)
			
			
			dcT24AltroC2 = New System.Data.DataColumn("T24AltroC2",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT24AltroC2)
			
			
			dcT24AltroC3 = New System.Data.DataColumn("T24AltroC3",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT24AltroC3)
			
			
			dcT24AltroC4 = New System.Data.DataColumn("T24AltroC4",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT24AltroC4)
			
			
			dcT25DiCui = New System.Data.DataColumn("T25DiCui",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT25DiCui)
			
			
			dcT25 = New System.Data.DataColumn("T25",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT25)
			
			
			dcT26 = New System.Data.DataColumn("T26",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT26)
			
			
			dcT27 = New System.Data.DataColumn("T27",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT27)
			
			
			dcT28 = New System.Data.DataColumn("T28",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT28)
			
			
			dcT29 = New System.Data.DataColumn("T29",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT29)
			
			
			dcT30 = New System.Data.DataColumn("T30",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT30)
			
			
			dcT31 = New System.Data.DataColumn("T31",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT31)
			
			
			dcT32Bar = New System.Data.DataColumn("T32Bar",GetType(System.String),Nothing, System.Data.MappingType.Element)
			dcT32Bar.MaxLength = 1
			Me.Columns.Add(dcT32Bar)
			
			
			dcT32 = New System.Data.DataColumn("T32",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT32)
			
			
			dcT33Minusv = New System.Data.DataColumn("T33Minusv",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT33Minusv)
			
			
			dcT33 = New System.Data.DataColumn("T33",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT33)
			
			
			dcT34 = New System.Data.DataColumn("T34",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT34)
			
			
			dcT35DiCui = New System.Data.DataColumn("T35DiCui",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT35DiCui)
			
			
			dcT35 = New System.Data.DataColumn("T35",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT35)
			
			
			dcT36 = New System.Data.DataColumn("T36",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT36)
			
			
			dcT37 = New System.Data.DataColumn("T37",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT37)
			
			
			dcT38 = New System.Data.DataColumn("T38",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT38)
			
			
			dcT39 = New System.Data.DataColumn("T39",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT39)
			
			
			' NumModSezIII, NumModPartR and NumModCrypto are Int16 values, unlike the Int64 amount
			' lines around them.
			dcNumModSezIII = New System.Data.DataColumn("NumModSezIII",GetType(System.Int16),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcNumModSezIII)
			
			
			dcT63Minusv = New System.Data.DataColumn("T63Minusv",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT63Minusv)
			
			
			dcT63Plusv = New System.Data.DataColumn("T63Plusv",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT63Plusv)
			
			
			dcT64_1 = New System.Data.DataColumn("T64_1",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT64_1)
			
			
			dcT64_2 = New System.Data.DataColumn("T64_2",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT64_2)
			
			
			dcT64_3 = New System.Data.DataColumn("T64_3",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT64_3)
			
			
			dcT64_4 = New System.Data.DataColumn("T64_4",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT64_4)
			
			
			dcT66 = New System.Data.DataColumn("T66",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT66)
			
			
			dcT67 = New System.Data.DataColumn("T67",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT67)
			
			
			dcT81DiCui = New System.Data.DataColumn("T81DiCui",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT81DiCui)
			
			
			dcT81 = New System.Data.DataColumn("T81",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT81)
			
			
			dcT82DiCui = New System.Data.DataColumn("T82DiCui",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT82DiCui)
			
			
			dcT82 = New System.Data.DataColumn("T82",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT82)
			
			
			dcT83_Costo = New System.Data.DataColumn("T83_Costo",GetType(System.String),Nothing, System.Data.MappingType.Element)
			dcT83_Costo.MaxLength = 1
			Me.Columns.Add(dcT83_Costo)
			
			
			dcT83DiCui = New System.Data.DataColumn("T83DiCui",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT83DiCui)
			
			
			dcT83 = New System.Data.DataColumn("T83",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT83)
			
			
			dcT84DiCui = New System.Data.DataColumn("T84DiCui",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT84DiCui)
			
			
			dcT84 = New System.Data.DataColumn("T84",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT84)
			
			
			dcT85Minusv = New System.Data.DataColumn("T85Minusv",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT85Minusv)
			
			
			dcT85 = New System.Data.DataColumn("T85",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT85)
			
			
			dcCalc_T86 = New System.Data.DataColumn("Calc_T86",GetType(System.Int16),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcCalc_T86)
			
			
			dcT86 = New System.Data.DataColumn("T86",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT86)
			
			
			dcT87 = New System.Data.DataColumn("T87",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT87)
			
			
			dcT87Trust = New System.Data.DataColumn("T87Trust",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT87Trust)
			
			
			dcT88 = New System.Data.DataColumn("T88",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT88)
			
			
			dcT103EccImpSost = New System.Data.DataColumn("T103EccImpSost",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT103EccImpSost)
			
			
			dcT103c1 = New System.Data.DataColumn("T103c1",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT103c1)
			
			
			dcT103c2 = New System.Data.DataColumn("T103c2",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT103c2)
			
			
			dcT104 = New System.Data.DataColumn("T104",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT104)
			
			
			dcNumModPartR = New System.Data.DataColumn("NumModPartR",GetType(System.Int16),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcNumModPartR)
			
			
			dcTotImpostaDaVers = New System.Data.DataColumn("TotImpostaDaVers",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcTotImpostaDaVers)
			
			
			' The Rata columns are the only Decimal columns in the table, so instalments can keep
			' fractional parts while every amount line holds whole numbers.
			dcRataI_Nov = New System.Data.DataColumn("RataI_Nov",GetType(System.Decimal),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcRataI_Nov)
			
			
			dcRataII_Nov = New System.Data.DataColumn("RataII_Nov",GetType(System.Decimal),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcRataII_Nov)
			
			
			dcRataIII_Nov = New System.Data.DataColumn("RataIII_Nov",GetType(System.Decimal),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcRataIII_Nov)
			
			
			dcCalc_T_Minus = New System.Data.DataColumn("Calc_T_Minus",GetType(System.Int16),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcCalc_T_Minus)
			
			
			' Each of the T92 to T96 groups has four _Ecc_Ins columns (c1 to c4) and five plain
			' columns (c1 to c5). The fifth plain column has no _Ecc_Ins partner.
			dcT92c1_Ecc_Ins = New System.Data.DataColumn("T92c1_Ecc_Ins",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT92c1_Ecc_Ins)
			
			
			dcT92c2_Ecc_Ins = New System.Data.DataColumn("T92c2_Ecc_Ins",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT92c2_Ecc_Ins)
			
			
			dcT92c3_Ecc_Ins = New System.Data.DataColumn("T92c3_Ecc_Ins",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT92c3_Ecc_Ins)
			
			
			dcT92c4_Ecc_Ins = New System.Data.DataColumn("T92c4_Ecc_Ins",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT92c4_Ecc_Ins)
			
			
			dcT92c1 = New System.Data.DataColumn("T92c1",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT92c1)
			
			
			dcT92c2 = New System.Data.DataColumn("T92c2",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT92c2)
			
			
			dcT92c3 = New System.Data.DataColumn("T92c3",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT92c3)
			
			
			dcT92c4 = New System.Data.DataColumn("T92c4",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT92c4)
			
			
			dcT92c5 = New System.Data.DataColumn("T92c5",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT92c5)
			
			
			dcT93c1_Ecc_Ins = New System.Data.DataColumn("T93c1_Ecc_Ins",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT93c1_Ecc_Ins)
			
			
			dcT93c2_Ecc_Ins = New System.Data.DataColumn("T93c2_Ecc_Ins",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT93c2_Ecc_Ins)
			
			
			dcT93c3_Ecc_Ins = New System.Data.DataColumn("T93c3_Ecc_Ins",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT93c3_Ecc_Ins)
			
			
			dcT93c4_Ecc_Ins = New System.Data.DataColumn("T93c4_Ecc_Ins",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT93c4_Ecc_Ins)
			
			
			dcT93c1 = New System.Data.DataColumn("T93c1",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT93c1)
			
			
			dcT93c2 = New System.Data.DataColumn("T93c2",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT93c2)
			
			
			dcT93c3 = New System.Data.DataColumn("T93c3",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT93c3)
			
			
			dcT93c4 = New System.Data.DataColumn("T93c4",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT93c4)
			
			
			dcT93c5 = New System.Data.DataColumn("T93c5",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT93c5)
			
			
			dcT94c1_Ecc_Ins = New System.Data.DataColumn("T94c1_Ecc_Ins",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT94c1_Ecc_Ins)
			
			
			dcT94c2_Ecc_Ins = New System.Data.DataColumn("T94c2_Ecc_Ins",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT94c2_Ecc_Ins)
			
			
			dcT94c3_Ecc_Ins = New System.Data.DataColumn("T94c3_Ecc_Ins",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT94c3_Ecc_Ins)
			
			
			dcT94c4_Ecc_Ins = New System.Data.DataColumn("T94c4_Ecc_Ins",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT94c4_Ecc_Ins)
			
			
			dcT94c1 = New System.Data.DataColumn("T94c1",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT94c1)
			
			
			dcT94c2 = New System.Data.DataColumn("T94c2",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT94c2)
			
			
			dcT94c3 = New System.Data.DataColumn("T94c3",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT94c3)
			
			
			dcT94c4 = New System.Data.DataColumn("T94c4",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT94c4)
			
			
			dcT94c5 = New System.Data.DataColumn("T94c5",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT94c5)
			
			
			dcT95c1_Ecc_Ins = New System.Data.DataColumn("T95c1_Ecc_Ins",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT95c1_Ecc_Ins)
			
			
			dcT95c2_Ecc_Ins = New System.Data.DataColumn("T95c2_Ecc_Ins",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT95c2_Ecc_Ins)
			
			
			dcT95c3_Ecc_Ins = New System.Data.DataColumn("T95c3_Ecc_Ins",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT95c3_Ecc_Ins)
			
			
			dcT95c4_Ecc_Ins = New System.Data.DataColumn("T95c4_Ecc_Ins",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT95c4_Ecc_Ins)
			
			
			dcT95c1 = New System.Data.DataColumn("T95c1",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT95c1)
			
			
			dcT95c2 = New System.Data.DataColumn("T95c2",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT95c2)
			
			
			dcT95c3 = New System.Data.DataColumn("T95c3",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT95c3)
			
			
			dcT95c4 = New System.Data.DataColumn("T95c4",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT95c4)
			
			
			dcT95c5 = New System.Data.DataColumn("T95c5",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT95c5)
			
			
			dcT96c1_Ecc_Ins = New System.Data.DataColumn("T96c1_Ecc_Ins",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT96c1_Ecc_Ins)
			
			
			dcT96c2_Ecc_Ins = New System.Data.DataColumn("T96c2_Ecc_Ins",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT96c2_Ecc_Ins)
			
			
			dcT96c3_Ecc_Ins = New System.Data.DataColumn("T96c3_Ecc_Ins",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT96c3_Ecc_Ins)
			
			
			dcT96c4_Ecc_Ins = New System.Data.DataColumn("T96c4_Ecc_Ins",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT96c4_Ecc_Ins)
			
			
			dcT96c1 = New System.Data.DataColumn("T96c1",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT96c1)
			
			
			dcT96c2 = New System.Data.DataColumn("T96c2",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT96c2)
			
			
			dcT96c3 = New System.Data.DataColumn("T96c3",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT96c3)
			
			
			dcT96c4 = New System.Data.DataColumn("T96c4",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT96c4)
			
			
			dcT96c5 = New System.Data.DataColumn("T96c5",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT96c5)
			
			
			dcNumModCrypto = New System.Data.DataColumn("NumModCrypto",GetType(System.Int16),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcNumModCrypto)
			
			
			dcTotImpDaVers_VIII = New System.Data.DataColumn("TotImpDaVers_VIII",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcTotImpDaVers_VIII)
			
			
			dcRataI_IS_VIII = New System.Data.DataColumn("RataI_IS_VIII",GetType(System.Decimal),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcRataI_IS_VIII)
			
			
			dcRataII_2_VIII = New System.Data.DataColumn("RataII_2_VIII",GetType(System.Decimal),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcRataII_2_VIII)
			
			
			dcRataIII_2_VIII = New System.Data.DataColumn("RataIII_2_VIII",GetType(System.Decimal),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcRataIII_2_VIII)
			
			
			' The five note columns are limited to 60 characters each. Longer text must be split
			' or cut by the caller before assignment.
			dcAnnota1 = New System.Data.DataColumn("Annota1",GetType(System.String),Nothing, System.Data.MappingType.Element)
			dcAnnota1.MaxLength = 60
			Me.Columns.Add(dcAnnota1)
			
			
			dcAnnota2 = New System.Data.DataColumn("Annota2",GetType(System.String),Nothing, System.Data.MappingType.Element)
			dcAnnota2.MaxLength = 60
			Me.Columns.Add(dcAnnota2)
			
			
			dcAnnota3 = New System.Data.DataColumn("Annota3",GetType(System.String),Nothing, System.Data.MappingType.Element)
			dcAnnota3.MaxLength = 60
			Me.Columns.Add(dcAnnota3)
			
			
			dcAnnota4 = New System.Data.DataColumn("Annota4",GetType(System.String),Nothing, System.Data.MappingType.Element)
			dcAnnota4.MaxLength = 60
			Me.Columns.Add(dcAnnota4)
			
			
			dcAnnota5 = New System.Data.DataColumn("Annota5",GetType(System.String),Nothing, System.Data.MappingType.Element)
			dcAnnota5.MaxLength = 60
			Me.Columns.Add(dcAnnota5)
			
			
			' T31DiCui, T32DiCui, Calc_T34, T102EccImpSost and T102c2 are added after the notes,
			' so their ordinals come after the note columns, not beside T31, T32 and T34. Code
			' that reads columns by index depends on this order, so insert new columns only at the
			' end.
			dcT31DiCui = New System.Data.DataColumn("T31DiCui",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT31DiCui)
			
			
			dcT32DiCui = New System.Data.DataColumn("T32DiCui",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT32DiCui)
			
			
			dcCalc_T34 = New System.Data.DataColumn("Calc_T34",GetType(System.Int16),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcCalc_T34)
			
			
			dcT102EccImpSost = New System.Data.DataColumn("T102EccImpSost",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT102EccImpSost)
			
			
			dcT102c2 = New System.Data.DataColumn("T102c2",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT102c2)
			
			
			' Sys_NumArc has no "PK" extended property, yet it is the third column of the unique
			' key below, so as part of the primary key it refuses DBNull.
			dcSys_NumArc = New System.Data.DataColumn("Sys_NumArc",GetType(System.String),Nothing, System.Data.MappingType.Element)
			dcSys_NumArc.MaxLength = 3
			Me.Columns.Add(dcSys_NumArc)
			
			
			' Sys_Identity is numbered by the DataTable itself and is not part of the unique key,
			' so it does not identify a row for the constraint below.
			dcSys_Identity = New System.Data.DataColumn("Sys_Identity",GetType(System.Int32),Nothing, System.Data.MappingType.Element)

			' Seed 1 and step 1 give new rows 1, 2, 3 and so on. The counter belongs to this table
			' instance, so two tables built from this class each start again at 1. Because the
			' column refuses DBNull, a row added with no identity takes the next counter value.
			dcSys_Identity.AllowDBNull=false
			dcSys_Identity.AutoIncrement=True
			dcSys_Identity.AutoIncrementSeed=1
			dcSys_Identity.AutoIncrementStep=1
			Me.Columns.Add(dcSys_Identity)
			
			
			dcSys_NumDic = New System.Data.DataColumn("Sys_NumDic",GetType(System.Int32),Nothing, System.Data.MappingType.Element)

			' Sys_NumDic refuses DBNull but has no default and no auto-increment, so every row
			' must get a value before it is added to the table, or the add fails.
			dcSys_NumDic.AllowDBNull=false
			Me.Columns.Add(dcSys_NumDic)
			
   		
			' This constraint is the row key: the triple ChiavePadre, ChiaveCustom, Sys_NumArc
			' must be unique, and the True argument makes it the table's primary key. Those three
			' columns then refuse DBNull, and a second primary-key constraint cannot be added. Two
			' rows with the same ChiavePadre and ChiaveCustom are allowed if their Sys_NumArc
			' differs. A row repeating all three values is rejected with a ConstraintException
			' while constraints are enforced. String values are compared according to the table's
			' CaseSensitive setting. The constraint is added last because every column it names
			' must already belong to this table.
			Constraints.Add(New System.Data.UniqueConstraint("Uqc750_109", new DataColumn() {dcChiavePadre,dcChiaveCustom,dcSys_NumArc}, True))
		End Sub
		
		#End Region
		
		#Region "Default Columns"
		
			''' <summary>
			''' The column accessors return the instances created in InitClass and are Nothing until
			''' it has run. Using them avoids a name lookup in the Columns collection, where a
			''' misspelt name would show up only at run time.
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
			''' ChiavePadreColumn and ChiaveCustomColumn return two of the three key columns.
			''' Matching on these two alone can find several rows that differ only in Sys_NumArc.
			''' </summary>
			Public ReadOnly Property ChiavePadreColumn() As DataColumn
				Get
					Return dcChiavePadre
				End Get
			End Property
			
			Public ReadOnly Property ChiaveCustomColumn() As DataColumn
				Get
					Return dcChiaveCustom
				End Get
			End Property
			
			Public ReadOnly Property Calc_TColumn() As DataColumn
				Get
					Return dcCalc_T
				End Get
			End Property
			
			Public ReadOnly Property ForzaQuadroColumn() As DataColumn
				Get
					Return dcForzaQuadro
				End Get
			End Property
			
			Public ReadOnly Property T1DiCuiColumn() As DataColumn
				Get
					Return dcT1DiCui
				End Get
			End Property
			
			Public ReadOnly Property T1Column() As DataColumn
				Get
					Return dcT1
				End Get
			End Property
			
			Public ReadOnly Property T2DiCuiColumn() As DataColumn
				Get
					Return dcT2DiCui
				End Get
			End Property
			
			Public ReadOnly Property T2CostoRidColumn() As DataColumn
				Get
					Return dcT2CostoRid
				End Get
			End Property
			
			Public ReadOnly Property T2CostoAffColumn() As DataColumn
				Get
					Return dcT2CostoAff
				End Get
			End Property
			
			Public ReadOnly Property T2Column() As DataColumn
				Get
					Return dcT2
				End Get
			End Property
			
			Public ReadOnly Property T3MinusvColumn() As DataColumn
				Get
					Return dcT3Minusv
				End Get
			End Property
			
			Public ReadOnly Property T3Column() As DataColumn
				Get
					Return dcT3
				End Get
			End Property
			
			Public ReadOnly Property Calc_T4Column() As DataColumn
				Get
					Return dcCalc_T4
				End Get
			End Property
			
		#End Region
	End Class 
	

End Class 
