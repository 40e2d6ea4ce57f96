Option Strict Off
Option Explicit On

Imports System
Imports System.Data

Partial Public Class ds750_097
	Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
	
	'''<summary>
	'''Represents the strongly named DataTable class.
	'''</summary>
	Partial Public Class _750_097DataTable
		Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
		Implements System.Collections.IEnumerable
		
		''' <summary>
		''' Each column property returns a field held by the table instead of looking the column up
		''' by name. The result can be used directly as a row indexer or compared by reference, with
		''' no string search and no risk of a misspelt name at run time. The properties only read
		''' the fields and never create or replace a column.
		''' </summary>
		Public ReadOnly Property FLAGColumn() As Data.DataColumn
			Get
				Return Me.dcFLAG
			End Get
		End Property
		
		Public ReadOnly Property DatVarColumn() As Data.DataColumn
			Get
				Return Me.dcDatVar
			End Get
		End Property
		
		Public ReadOnly Property OraVarColumn() As Data.DataColumn
			Get
				Return Me.dcOraVar
			End Get
		End Property
		
		Public ReadOnly Property FlagEditColumn() As Data.DataColumn
			Get
				Return Me.dcFlagEdit
			End Get
		End Property
		
		''' <summary>
		''' ChiavePadreDic, ChiavePadreCustom, ChiaveCustom, ChiaveMov and Sys_NumArc are the five
		''' values that FindByKey passes to Rows.Find, in that order. Renaming or reordering any of
		''' these columns must be matched in FindByKey and in the table's primary key.
		''' </summary>
		Public ReadOnly Property ChiavePadreDicColumn() As Data.DataColumn
			Get
				Return Me.dcChiavePadreDic
			End Get
		End Property
		
		Public ReadOnly Property ChiavePadreCustomColumn() As Data.DataColumn
			Get
				Return Me.dcChiavePadreCustom
			End Get
		End Property
		
		Public ReadOnly Property ChiaveCustomColumn() As Data.DataColumn
			Get
				Return Me.dcChiaveCustom
			End Get
		End Property
		
		Public ReadOnly Property ChiaveMovColumn() As Data.DataColumn
			Get
				Return Me.dcChiaveMov
			End Get
		End Property
		
		Public ReadOnly Property TipoColumn() As Data.DataColumn
			Get
				Return Me.dcTipo
			End Get
		End Property
		
		Public ReadOnly Property KeyDescrColumn() As Data.DataColumn
			Get
				Return Me.dcKeyDescr
			End Get
		End Property
		
		Public ReadOnly Property U1c2Column() As Data.DataColumn
			Get
				Return Me.dcU1c2
			End Get
		End Property
		
		Public ReadOnly Property CalcoloColumn() As Data.DataColumn
			Get
				Return Me.dcCalcolo
			End Get
		End Property
		
		Public ReadOnly Property U1DesColumn() As Data.DataColumn
			Get
				Return Me.dcU1Des
			End Get
		End Property
		
		Public ReadOnly Property U2Column() As Data.DataColumn
			Get
				Return Me.dcU2
			End Get
		End Property
		
		Public ReadOnly Property U3Column() As Data.DataColumn
			Get
				Return Me.dcU3
			End Get
		End Property
		
		Public ReadOnly Property U5DiCuiColumn() As Data.DataColumn
			Get
				Return Me.dcU5DiCui
			End Get
		End Property
		
		Public ReadOnly Property U5DiCui2Column() As Data.DataColumn
			Get
				Return Me.dcU5DiCui2
			End Get
		End Property
		
		Public ReadOnly Property U5DiCuiB2Column() As Data.DataColumn
			Get
				Return Me.dcU5DiCuiB2
			End Get
		End Property
		
		Public ReadOnly Property U5DiCuiC2Column() As Data.DataColumn
			Get
				Return Me.dcU5DiCuiC2
			End Get
		End Property
		
		Public ReadOnly Property U5DiCuiD2Column() As Data.DataColumn
			Get
				Return Me.dcU5DiCuiD2
			End Get
		End Property
		
		Public ReadOnly Property U5DiCuiE2Column() As Data.DataColumn
			Get
				Return Me.dcU5DiCuiE2
			End Get
		End Property
		
		Public ReadOnly Property U5DiCuiF2Column() As Data.DataColumn
			Get
				Return Me.dcU5DiCuiF2
			End Get
		End Property
		
		Public ReadOnly Property U5Column() As Data.DataColumn
			Get
				Return Me.dcU5
			End Get
		End Property
		
		Public ReadOnly Property U6Column() As Data.DataColumn
			Get
				Return Me.dcU6
			End Get
		End Property
		
		Public ReadOnly Property U6PrecColumn() As Data.DataColumn
			Get
				Return Me.dcU6Prec
			End Get
		End Property
		
		Public ReadOnly Property U7RitColumn() As Data.DataColumn
			Get
				Return Me.dcU7Rit
			End Get
		End Property
		
		Public ReadOnly Property U7IvaPerAccColumn() As Data.DataColumn
			Get
				Return Me.dcU7IvaPerAcc
			End Get
		End Property
		
		Public ReadOnly Property U7IvaSalColumn() As Data.DataColumn
			Get
				Return Me.dcU7IvaSal
			End Get
		End Property
		
		Public ReadOnly Property U7IresAccColumn() As Data.DataColumn
			Get
				Return Me.dcU7IresAcc
			End Get
		End Property
		
		Public ReadOnly Property U7IresSalColumn() As Data.DataColumn
			Get
				Return Me.dcU7IresSal
			End Get
		End Property
		
		Public ReadOnly Property U7ImpSostColumn() As Data.DataColumn
			Get
				Return Me.dcU7ImpSost
			End Get
		End Property
		
		Public ReadOnly Property U7IrapColumn() As Data.DataColumn
			Get
				Return Me.dcU7Irap
			End Get
		End Property
		
		Public ReadOnly Property U7PrecColumn() As Data.DataColumn
			Get
				Return Me.dcU7Prec
			End Get
		End Property
		
		Public ReadOnly Property U8Column() As Data.DataColumn
			Get
				Return Me.dcU8
			End Get
		End Property
		
		Public ReadOnly Property U8PrecColumn() As Data.DataColumn
			Get
				Return Me.dcU8Prec
			End Get
		End Property
		
		Public ReadOnly Property U9c1Column() As Data.DataColumn
			Get
				Return Me.dcU9c1
			End Get
		End Property
		
		Public ReadOnly Property U9c3Column() As Data.DataColumn
			Get
				Return Me.dcU9c3
			End Get
		End Property
		
		Public ReadOnly Property U9PrecColumn() As Data.DataColumn
			Get
				Return Me.dcU9Prec
			End Get
		End Property
		
		Public ReadOnly Property U10Column() As Data.DataColumn
			Get
				Return Me.dcU10
			End Get
		End Property
		
		Public ReadOnly Property U11Column() As Data.DataColumn
			Get
				Return Me.dcU11
			End Get
		End Property
		
		Public ReadOnly Property U11PrecColumn() As Data.DataColumn
			Get
				Return Me.dcU11Prec
			End Get
		End Property
		
		Public ReadOnly Property U12Column() As Data.DataColumn
			Get
				Return Me.dcU12
			End Get
		End Property
		
		Public ReadOnly Property U12daF24Column() As Data.DataColumn
			Get
				Return Me.dcU12daF24
			End Get
		End Property
		
		Public ReadOnly Property U17DiCuic1Column() As Data.DataColumn
			Get
				Return Me.dcU17DiCuic1
			End Get
		End Property
		
		Public ReadOnly Property U17DiCuic2Column() As Data.DataColumn
			Get
				Return Me.dcU17DiCuic2
			End Get
		End Property
		
		Public ReadOnly Property U17DiCuic3Column() As Data.DataColumn
			Get
				Return Me.dcU17DiCuic3
			End Get
		End Property
		
		Public ReadOnly Property U17DiCuic4Column() As Data.DataColumn
			Get
				Return Me.dcU17DiCuic4
			End Get
		End Property
		
		Public ReadOnly Property U17DiCuic5Column() As Data.DataColumn
			Get
				Return Me.dcU17DiCuic5
			End Get
		End Property
		
		Public ReadOnly Property U17DiCuic6Column() As Data.DataColumn
			Get
				Return Me.dcU17DiCuic6
			End Get
		End Property
		
		Public ReadOnly Property U17DiCuic7Column() As Data.DataColumn
			Get
				Return Me.dcU17DiCuic7
			End Get
		End Property
		
		Public ReadOnly Property U17DiCuic8Column() As Data.DataColumn
			Get
				Return Me.dcU17DiCuic8
			End Get
		End Property
		
		Public ReadOnly Property U17DiCuic9Column() As Data.DataColumn
			Get
				Return Me.dcU17DiCuic9
			End Get
		End Property
		
		Public ReadOnly Property U17DiCuic10Column() As Data.DataColumn
			Get
				Return Me.dcU17DiCuic10
			End Get
		End Property
		
		Public ReadOnly Property U17DiCuic11Column() As Data.DataColumn
			Get
				Return Me.dcU17DiCuic11
			End Get
		End Property
		
		Public ReadOnly Property S10_1_ResF24Column() As Data.DataColumn
			Get
				Return Me.dcS10_1_ResF24
			End Get
		End Property
		
		Public ReadOnly Property S11DiCuiIresColumn() As Data.DataColumn
			Get
				Return Me.dcS11DiCuiIres
			End Get
		End Property
		
		Public ReadOnly Property TrasfF24_1Column() As Data.DataColumn
			Get
				Return Me.dcTrasfF24_1
			End Get
		End Property
		
		Public ReadOnly Property TrasfF24_2Column() As Data.DataColumn
			Get
				Return Me.dcTrasfF24_2
			End Get
		End Property
		
		Public ReadOnly Property TrasfF24_3Column() As Data.DataColumn
			Get
				Return Me.dcTrasfF24_3
			End Get
		End Property
		
		Public ReadOnly Property DiCuiRegIstColumn() As Data.DataColumn
			Get
				Return Me.dcDiCuiRegIst
			End Get
		End Property
		
		Public ReadOnly Property DiCui2007AutColumn() As Data.DataColumn
			Get
				Return Me.dcDiCui2007Aut
			End Get
		End Property
		
		Public ReadOnly Property DiCui2007IstColumn() As Data.DataColumn
			Get
				Return Me.dcDiCui2007Ist
			End Get
		End Property
		
		Public ReadOnly Property ContrCO2_50Column() As Data.DataColumn
			Get
				Return Me.dcContrCO2_50
			End Get
		End Property
		
		Public ReadOnly Property ContrCO2_95Column() As Data.DataColumn
			Get
				Return Me.dcContrCO2_95
			End Get
		End Property
		
		Public ReadOnly Property ContrCO2_120Column() As Data.DataColumn
			Get
				Return Me.dcContrCO2_120
			End Get
		End Property
		
		Public ReadOnly Property CreA9IColumn() As Data.DataColumn
			Get
				Return Me.dcCreA9I
			End Get
		End Property
		
		Public ReadOnly Property CreA9IIColumn() As Data.DataColumn
			Get
				Return Me.dcCreA9II
			End Get
		End Property
		
		Public ReadOnly Property CreA9IIIColumn() As Data.DataColumn
			Get
				Return Me.dcCreA9III
			End Get
		End Property
		
		Public ReadOnly Property CreA3IColumn() As Data.DataColumn
			Get
				Return Me.dcCreA3I
			End Get
		End Property
		
		Public ReadOnly Property CreA3IIColumn() As Data.DataColumn
			Get
				Return Me.dcCreA3II
			End Get
		End Property
		
		Public ReadOnly Property CreA3IIIColumn() As Data.DataColumn
			Get
				Return Me.dcCreA3III
			End Get
		End Property
		
		Public ReadOnly Property AnnoPersAltQuaColumn() As Data.DataColumn
			Get
				Return Me.dcAnnoPersAltQua
			End Get
		End Property
		
		Public ReadOnly Property AnnoSosCosColumn() As Data.DataColumn
			Get
				Return Me.dcAnnoSosCos
			End Get
		End Property
		
		Public ReadOnly Property TrasfF24_4Column() As Data.DataColumn
			Get
				Return Me.dcTrasfF24_4
			End Get
		End Property
		
		Public ReadOnly Property AnnoPresIstColumn() As Data.DataColumn
			Get
				Return Me.dcAnnoPresIst
			End Get
		End Property
		
		Public ReadOnly Property CreB4IColumn() As Data.DataColumn
			Get
				Return Me.dcCreB4I
			End Get
		End Property
		
		Public ReadOnly Property CreB4IIColumn() As Data.DataColumn
			Get
				Return Me.dcCreB4II
			End Get
		End Property
		
		Public ReadOnly Property CreB4IIIColumn() As Data.DataColumn
			Get
				Return Me.dcCreB4III
			End Get
		End Property
		
		Public ReadOnly Property AnnoInvColumn() As Data.DataColumn
			Get
				Return Me.dcAnnoInv
			End Get
		End Property
		
		Public ReadOnly Property CalCreA9IColumn() As Data.DataColumn
			Get
				Return Me.dcCalCreA9I
			End Get
		End Property
		
		Public ReadOnly Property CalCreA9IIColumn() As Data.DataColumn
			Get
				Return Me.dcCalCreA9II
			End Get
		End Property
		
		Public ReadOnly Property CalCreA9IIIColumn() As Data.DataColumn
			Get
				Return Me.dcCalCreA9III
			End Get
		End Property
		
		Public ReadOnly Property CalCreA3IColumn() As Data.DataColumn
			Get
				Return Me.dcCalCreA3I
			End Get
		End Property
		
		Public ReadOnly Property CalCreA3IIColumn() As Data.DataColumn
			Get
				Return Me.dcCalCreA3II
			End Get
		End Property
		
		Public ReadOnly Property CalCreA3IIIColumn() As Data.DataColumn
			Get
				Return Me.dcCalCreA3III
			End Get
		End Property
		
		Public ReadOnly Property AnnoCompC2Column() As Data.DataColumn
			Get
				Return Me.dcAnnoCompC2
			End Get
		End Property
		
		Public ReadOnly Property TotCreCorrA3Column() As Data.DataColumn
			Get
				Return Me.dcTotCreCorrA3
			End Get
		End Property
		
		Public ReadOnly Property TotCrePrecColumn() As Data.DataColumn
			Get
				Return Me.dcTotCrePrec
			End Get
		End Property
		
		Public ReadOnly Property TrasfF24_5Column() As Data.DataColumn
			Get
				Return Me.dcTrasfF24_5
			End Get
		End Property
		
		Public ReadOnly Property IRataCColumn() As Data.DataColumn
			Get
				Return Me.dcIRataC
			End Get
		End Property
		
		Public ReadOnly Property IIRataCColumn() As Data.DataColumn
			Get
				Return Me.dcIIRataC
			End Get
		End Property
		
		Public ReadOnly Property IIIRataCColumn() As Data.DataColumn
			Get
				Return Me.dcIIIRataC
			End Get
		End Property
		
		Public ReadOnly Property AnnoCColumn() As Data.DataColumn
			Get
				Return Me.dcAnnoC
			End Get
		End Property
		
		Public ReadOnly Property TrasfF24_6Column() As Data.DataColumn
			Get
				Return Me.dcTrasfF24_6
			End Get
		End Property
		
		Public ReadOnly Property D150EuroColumn() As Data.DataColumn
			Get
				Return Me.dcD150Euro
			End Get
		End Property
		
		Public ReadOnly Property AnnoCosD1Column() As Data.DataColumn
			Get
				Return Me.dcAnnoCosD1
			End Get
		End Property
		
		Public ReadOnly Property CreC7IColumn() As Data.DataColumn
			Get
				Return Me.dcCreC7I
			End Get
		End Property
		
		Public ReadOnly Property CreC7IIColumn() As Data.DataColumn
			Get
				Return Me.dcCreC7II
			End Get
		End Property
		
		Public ReadOnly Property CreC7IIIColumn() As Data.DataColumn
			Get
				Return Me.dcCreC7III
			End Get
		End Property
		
		Public ReadOnly Property CalCreC7IColumn() As Data.DataColumn
			Get
				Return Me.dcCalCreC7I
			End Get
		End Property
		
		Public ReadOnly Property CalCreC7IIColumn() As Data.DataColumn
			Get
				Return Me.dcCalCreC7II
			End Get
		End Property
		
		Public ReadOnly Property CalCreC7IIIColumn() As Data.DataColumn
			Get
				Return Me.dcCalCreC7III
			End Get
		End Property
		
		Public ReadOnly Property NoTrasfF24C7Column() As Data.DataColumn
			Get
				Return Me.dcNoTrasfF24C7
			End Get
		End Property
		
		Public ReadOnly Property AnnoInvA9Column() As Data.DataColumn
			Get
				Return Me.dcAnnoInvA9
			End Get
		End Property
		
		Public ReadOnly Property NoTrasfF24A9Column() As Data.DataColumn
			Get
				Return Me.dcNoTrasfF24A9
			End Get
		End Property
		
		Public ReadOnly Property RettCreditoColumn() As Data.DataColumn
			Get
				Return Me.dcRettCredito
			End Get
		End Property
		
		Public ReadOnly Property AnnoSosSpeColumn() As Data.DataColumn
			Get
				Return Me.dcAnnoSosSpe
			End Get
		End Property
		
		Public ReadOnly Property TrasfF24_7Column() As Data.DataColumn
			Get
				Return Me.dcTrasfF24_7
			End Get
		End Property
		
		Public ReadOnly Property TrasfF24_8Column() As Data.DataColumn
			Get
				Return Me.dcTrasfF24_8
			End Get
		End Property
		
		Public ReadOnly Property AnnoInv62Column() As Data.DataColumn
			Get
				Return Me.dcAnnoInv62
			End Get
		End Property
		
		Public ReadOnly Property AnnoRicCreImpE9Column() As Data.DataColumn
			Get
				Return Me.dcAnnoRicCreImpE9
			End Get
		End Property
		
		Public ReadOnly Property AnnoRifCreD8Column() As Data.DataColumn
			Get
				Return Me.dcAnnoRifCreD8
			End Get
		End Property
		
		Public ReadOnly Property CredCedIntBancDColumn() As Data.DataColumn
			Get
				Return Me.dcCredCedIntBancD
			End Get
		End Property
		
		Public ReadOnly Property U12DiCuiArt1D3Column() As Data.DataColumn
			Get
				Return Me.dcU12DiCuiArt1D3
			End Get
		End Property
		
		Public ReadOnly Property CredCedIntBancD3Column() As Data.DataColumn
			Get
				Return Me.dcCredCedIntBancD3
			End Get
		End Property
		
		Public ReadOnly Property AnnoRifCreD3Column() As Data.DataColumn
			Get
				Return Me.dcAnnoRifCreD3
			End Get
		End Property
		
		Public ReadOnly Property TotCreCorrDiCuiColumn() As Data.DataColumn
			Get
				Return Me.dcTotCreCorrDiCui
			End Get
		End Property
		
		Public ReadOnly Property CredAnnCorr1Column() As Data.DataColumn
			Get
				Return Me.dcCredAnnCorr1
			End Get
		End Property
		
		Public ReadOnly Property CredAnnCorr2Column() As Data.DataColumn
			Get
				Return Me.dcCredAnnCorr2
			End Get
		End Property
		
		Public ReadOnly Property CredAnnCorr3Column() As Data.DataColumn
			Get
				Return Me.dcCredAnnCorr3
			End Get
		End Property
		
		Public ReadOnly Property AnnoErogLibColumn() As Data.DataColumn
			Get
				Return Me.dcAnnoErogLib
			End Get
		End Property
		
		Public ReadOnly Property PerIniUtCredColumn() As Data.DataColumn
			Get
				Return Me.dcPerIniUtCred
			End Get
		End Property
		
		Public ReadOnly Property AnnoConcE4Column() As Data.DataColumn
			Get
				Return Me.dcAnnoConcE4
			End Get
		End Property
		
		Public ReadOnly Property AnnoCredG1Column() As Data.DataColumn
			Get
				Return Me.dcAnnoCredG1
			End Get
		End Property
		
		Public ReadOnly Property PeriodoUtCreF9Column() As Data.DataColumn
			Get
				Return Me.dcPeriodoUtCreF9
			End Get
		End Property
		
		Public ReadOnly Property AnnoSostF9Column() As Data.DataColumn
			Get
				Return Me.dcAnnoSostF9
			End Get
		End Property
		
		Public ReadOnly Property AnnoRicCreF1Column() As Data.DataColumn
			Get
				Return Me.dcAnnoRicCreF1
			End Get
		End Property
		
		Public ReadOnly Property AnnoSostCostiColumn() As Data.DataColumn
			Get
				Return Me.dcAnnoSostCosti
			End Get
		End Property
		
		Public ReadOnly Property CredCedIntBancD2Column() As Data.DataColumn
			Get
				Return Me.dcCredCedIntBancD2
			End Get
		End Property
		
		Public ReadOnly Property AnnoSostSpesaB9Column() As Data.DataColumn
			Get
				Return Me.dcAnnoSostSpesaB9
			End Get
		End Property
		
		Public ReadOnly Property AnnoH4Column() As Data.DataColumn
			Get
				Return Me.dcAnnoH4
			End Get
		End Property
		
		Public ReadOnly Property RataIH4Column() As Data.DataColumn
			Get
				Return Me.dcRataIH4
			End Get
		End Property
		
		Public ReadOnly Property RataIIH4Column() As Data.DataColumn
			Get
				Return Me.dcRataIIH4
			End Get
		End Property
		
		Public ReadOnly Property RataIIIH4Column() As Data.DataColumn
			Get
				Return Me.dcRataIIIH4
			End Get
		End Property
		
		Public ReadOnly Property RataIVH4Column() As Data.DataColumn
			Get
				Return Me.dcRataIVH4
			End Get
		End Property
		
		Public ReadOnly Property RataVH4Column() As Data.DataColumn
			Get
				Return Me.dcRataVH4
			End Get
		End Property
		
		Public ReadOnly Property Anno3HColumn() As Data.DataColumn
			Get
				Return Me.dcAnno3H
			End Get
		End Property
		
		Public ReadOnly Property RataI3HColumn() As Data.DataColumn
			Get
				Return Me.dcRataI3H
			End Get
		End Property
		
		Public ReadOnly Property RataII3HColumn() As Data.DataColumn
			Get
				Return Me.dcRataII3H
			End Get
		End Property
		
		Public ReadOnly Property RataIII3HColumn() As Data.DataColumn
			Get
				Return Me.dcRataIII3H
			End Get
		End Property
		
		Public ReadOnly Property RataIV3HColumn() As Data.DataColumn
			Get
				Return Me.dcRataIV3H
			End Get
		End Property
		
		Public ReadOnly Property RataV3HColumn() As Data.DataColumn
			Get
				Return Me.dcRataV3H
			End Get
		End Property
		
		Public ReadOnly Property AnnoH8Column() As Data.DataColumn
			Get
				Return Me.dcAnnoH8
			End Get
		End Property
		
		Public ReadOnly Property DiCuiCredH8Column() As Data.DataColumn
			Get
				Return Me.dcDiCuiCredH8
			End Get
		End Property
		
		Public ReadOnly Property DiCuiCredH9Column() As Data.DataColumn
			Get
				Return Me.dcDiCuiCredH9
			End Get
		End Property
		
		Public ReadOnly Property AnnoI1Column() As Data.DataColumn
			Get
				Return Me.dcAnnoI1
			End Get
		End Property
		
		Public ReadOnly Property DiCuiCredI1Column() As Data.DataColumn
			Get
				Return Me.dcDiCuiCredI1
			End Get
		End Property
		
		Public ReadOnly Property DiCuiCredI6Column() As Data.DataColumn
			Get
				Return Me.dcDiCuiCredI6
			End Get
		End Property
		
		Public ReadOnly Property DiCuiCredI7Column() As Data.DataColumn
			Get
				Return Me.dcDiCuiCredI7
			End Get
		End Property
		
		Public ReadOnly Property AnnoI8Column() As Data.DataColumn
			Get
				Return Me.dcAnnoI8
			End Get
		End Property
		
		Public ReadOnly Property DiCuiCredMezzL1Column() As Data.DataColumn
			Get
				Return Me.dcDiCuiCredMezzL1
			End Get
		End Property
		
		Public ReadOnly Property RataIMezzL1Column() As Data.DataColumn
			Get
				Return Me.dcRataIMezzL1
			End Get
		End Property
		
		Public ReadOnly Property RataIIMezzL1Column() As Data.DataColumn
			Get
				Return Me.dcRataIIMezzL1
			End Get
		End Property
		
		Public ReadOnly Property RataIIIMezzL1Column() As Data.DataColumn
			Get
				Return Me.dcRataIIIMezzL1
			End Get
		End Property
		
		Public ReadOnly Property DiCuiCredSismaL1Column() As Data.DataColumn
			Get
				Return Me.dcDiCuiCredSismaL1
			End Get
		End Property
		
		Public ReadOnly Property RataISismaL1Column() As Data.DataColumn
			Get
				Return Me.dcRataISismaL1
			End Get
		End Property
		
		Public ReadOnly Property RataIISismaL1Column() As Data.DataColumn
			Get
				Return Me.dcRataIISismaL1
			End Get
		End Property
		
		Public ReadOnly Property RataIIISismaL1Column() As Data.DataColumn
			Get
				Return Me.dcRataIIISismaL1
			End Get
		End Property
		
		Public ReadOnly Property CredInvetTecnL1Column() As Data.DataColumn
			Get
				Return Me.dcCredInvetTecnL1
			End Get
		End Property
		
		Public ReadOnly Property RataITecnL1Column() As Data.DataColumn
			Get
				Return Me.dcRataITecnL1
			End Get
		End Property
		
		Public ReadOnly Property RataIITecnL1Column() As Data.DataColumn
			Get
				Return Me.dcRataIITecnL1
			End Get
		End Property
		
		Public ReadOnly Property RataIIITecnL1Column() As Data.DataColumn
			Get
				Return Me.dcRataIIITecnL1
			End Get
		End Property
		
		Public ReadOnly Property AnnoL1Column() As Data.DataColumn
			Get
				Return Me.dcAnnoL1
			End Get
		End Property
		
		Public ReadOnly Property NumRateL3Column() As Data.DataColumn
			Get
				Return Me.dcNumRateL3
			End Get
		End Property
		
		Public ReadOnly Property RataIL3Column() As Data.DataColumn
			Get
				Return Me.dcRataIL3
			End Get
		End Property
		
		Public ReadOnly Property RataIIL3Column() As Data.DataColumn
			Get
				Return Me.dcRataIIL3
			End Get
		End Property
		
		Public ReadOnly Property RataIIIL3Column() As Data.DataColumn
			Get
				Return Me.dcRataIIIL3
			End Get
		End Property
		
		Public ReadOnly Property AnnoL3Column() As Data.DataColumn
			Get
				Return Me.dcAnnoL3
			End Get
		End Property
		
		Public ReadOnly Property TrasfF24_9Column() As Data.DataColumn
			Get
				Return Me.dcTrasfF24_9
			End Get
		End Property
		
		Public ReadOnly Property NoTrasfF24H8Column() As Data.DataColumn
			Get
				Return Me.dcNoTrasfF24H8
			End Get
		End Property
		
		Public ReadOnly Property NoTrasfF24H9Column() As Data.DataColumn
			Get
				Return Me.dcNoTrasfF24H9
			End Get
		End Property
		
		Public ReadOnly Property NoTrasfF2481Column() As Data.DataColumn
			Get
				Return Me.dcNoTrasfF2481
			End Get
		End Property
		
		Public ReadOnly Property NoTrasfF24H4Column() As Data.DataColumn
			Get
				Return Me.dcNoTrasfF24H4
			End Get
		End Property
		
		Public ReadOnly Property NoTrasfF24H3Column() As Data.DataColumn
			Get
				Return Me.dcNoTrasfF24H3
			End Get
		End Property
		
		Public ReadOnly Property CalU5Column() As Data.DataColumn
			Get
				Return Me.dcCalU5
			End Get
		End Property
		
		Public ReadOnly Property NoTrasfF24F9Column() As Data.DataColumn
			Get
				Return Me.dcNoTrasfF24F9
			End Get
		End Property
		
		Public ReadOnly Property NoTrasfF24C4Column() As Data.DataColumn
			Get
				Return Me.dcNoTrasfF24C4
			End Get
		End Property
		
		Public ReadOnly Property U12NoF24Column() As Data.DataColumn
			Get
				Return Me.dcU12NoF24
			End Get
		End Property
		
		Public ReadOnly Property TrasfF24_10Column() As Data.DataColumn
			Get
				Return Me.dcTrasfF24_10
			End Get
		End Property
		
		Public ReadOnly Property AnnoM4Column() As Data.DataColumn
			Get
				Return Me.dcAnnoM4
			End Get
		End Property
		
		Public ReadOnly Property AnnoI2Column() As Data.DataColumn
			Get
				Return Me.dcAnnoI2
			End Get
		End Property
		
		Public ReadOnly Property DatPresDichI2Column() As Data.DataColumn
			Get
				Return Me.dcDatPresDichI2
			End Get
		End Property
		
		Public ReadOnly Property NoTrasfF24L3Column() As Data.DataColumn
			Get
				Return Me.dcNoTrasfF24L3
			End Get
		End Property
		
		Public ReadOnly Property FlagRataIL3Column() As Data.DataColumn
			Get
				Return Me.dcFlagRataIL3
			End Get
		End Property
		
		Public ReadOnly Property FlagRataIIL3Column() As Data.DataColumn
			Get
				Return Me.dcFlagRataIIL3
			End Get
		End Property
		
		Public ReadOnly Property FlagRataIIIL3Column() As Data.DataColumn
			Get
				Return Me.dcFlagRataIIIL3
			End Get
		End Property
		
		Public ReadOnly Property TotCreCorrL3Column() As Data.DataColumn
			Get
				Return Me.dcTotCreCorrL3
			End Get
		End Property
		
		Public ReadOnly Property CredSpettL3Column() As Data.DataColumn
			Get
				Return Me.dcCredSpettL3
			End Get
		End Property
		
		Public ReadOnly Property AnnoPrecL3Column() As Data.DataColumn
			Get
				Return Me.dcAnnoPrecL3
			End Get
		End Property
		
		Public ReadOnly Property AnnoM5Column() As Data.DataColumn
			Get
				Return Me.dcAnnoM5
			End Get
		End Property
		
		Public ReadOnly Property RataIM5Column() As Data.DataColumn
			Get
				Return Me.dcRataIM5
			End Get
		End Property
		
		Public ReadOnly Property RataIIM5Column() As Data.DataColumn
			Get
				Return Me.dcRataIIM5
			End Get
		End Property
		
		Public ReadOnly Property RataIIIM5Column() As Data.DataColumn
			Get
				Return Me.dcRataIIIM5
			End Get
		End Property
		
		Public ReadOnly Property FlagRataIH4Column() As Data.DataColumn
			Get
				Return Me.dcFlagRataIH4
			End Get
		End Property
		
		Public ReadOnly Property FlagRataIIH4Column() As Data.DataColumn
			Get
				Return Me.dcFlagRataIIH4
			End Get
		End Property
		
		Public ReadOnly Property FlagRataIIIH4Column() As Data.DataColumn
			Get
				Return Me.dcFlagRataIIIH4
			End Get
		End Property
		
		Public ReadOnly Property FlagRataIVH4Column() As Data.DataColumn
			Get
				Return Me.dcFlagRataIVH4
			End Get
		End Property
		
		Public ReadOnly Property FlagRataVH4Column() As Data.DataColumn
			Get
				Return Me.dcFlagRataVH4
			End Get
		End Property
		
		Public ReadOnly Property TotCreCorrH4Column() As Data.DataColumn
			Get
				Return Me.dcTotCreCorrH4
			End Get
		End Property
		
		Public ReadOnly Property FlagRataI3HColumn() As Data.DataColumn
			Get
				Return Me.dcFlagRataI3H
			End Get
		End Property
		
		Public ReadOnly Property FlagRataII3HColumn() As Data.DataColumn
			Get
				Return Me.dcFlagRataII3H
			End Get
		End Property
		
		Public ReadOnly Property FlagRataIII3HColumn() As Data.DataColumn
			Get
				Return Me.dcFlagRataIII3H
			End Get
		End Property
		
		Public ReadOnly Property TotCreCorr3HColumn() As Data.DataColumn
			Get
				Return Me.dcTotCreCorr3H
			End Get
		End Property
		
		Public ReadOnly Property NoTrasfF243HColumn() As Data.DataColumn
			Get
				Return Me.dcNoTrasfF243H
			End Get
		End Property
		
		Public ReadOnly Property FlagRataITecnL1Column() As Data.DataColumn
			Get
				Return Me.dcFlagRataITecnL1
			End Get
		End Property
		
		Public ReadOnly Property FlagRataIITecnL1Column() As Data.DataColumn
			Get
				Return Me.dcFlagRataIITecnL1
			End Get
		End Property
		
		Public ReadOnly Property FlagRataIIITecnL1Column() As Data.DataColumn
			Get
				Return Me.dcFlagRataIIITecnL1
			End Get
		End Property
		
		Public ReadOnly Property NumRate3LColumn() As Data.DataColumn
			Get
				Return Me.dcNumRate3L
			End Get
		End Property
		
		Public ReadOnly Property RataI3LColumn() As Data.DataColumn
			Get
				Return Me.dcRataI3L
			End Get
		End Property
		
		Public ReadOnly Property RataII3LColumn() As Data.DataColumn
			Get
				Return Me.dcRataII3L
			End Get
		End Property
		
		Public ReadOnly Property RataIII3LColumn() As Data.DataColumn
			Get
				Return Me.dcRataIII3L
			End Get
		End Property
		
		Public ReadOnly Property Anno3LColumn() As Data.DataColumn
			Get
				Return Me.dcAnno3L
			End Get
		End Property
		
		Public ReadOnly Property NoTrasfF243LColumn() As Data.DataColumn
			Get
				Return Me.dcNoTrasfF243L
			End Get
		End Property
		
		Public ReadOnly Property FlagRataI3LColumn() As Data.DataColumn
			Get
				Return Me.dcFlagRataI3L
			End Get
		End Property
		
		Public ReadOnly Property FlagRataII3LColumn() As Data.DataColumn
			Get
				Return Me.dcFlagRataII3L
			End Get
		End Property
		
		Public ReadOnly Property FlagRataIII3LColumn() As Data.DataColumn
			Get
				Return Me.dcFlagRataIII3L
			End Get
		End Property
		
		Public ReadOnly Property TotCreCorr3LColumn() As Data.DataColumn
			Get
				Return Me.dcTotCreCorr3L
			End Get
		End Property
		
		Public ReadOnly Property AnnoH3Column() As Data.DataColumn
			Get
				Return Me.dcAnnoH3
			End Get
		End Property
		
		Public ReadOnly Property CreGenH3Column() As Data.DataColumn
			Get
				Return Me.dcCreGenH3
			End Get
		End Property
		
		Public ReadOnly Property CreFebH3Column() As Data.DataColumn
			Get
				Return Me.dcCreFebH3
			End Get
		End Property
		
		Public ReadOnly Property CreMarH3Column() As Data.DataColumn
			Get
				Return Me.dcCreMarH3
			End Get
		End Property
		
		Public ReadOnly Property CreAprH3Column() As Data.DataColumn
			Get
				Return Me.dcCreAprH3
			End Get
		End Property
		
		Public ReadOnly Property CreMagH3Column() As Data.DataColumn
			Get
				Return Me.dcCreMagH3
			End Get
		End Property
		
		Public ReadOnly Property CreGiuH3Column() As Data.DataColumn
			Get
				Return Me.dcCreGiuH3
			End Get
		End Property
		
		Public ReadOnly Property CreLugH3Column() As Data.DataColumn
			Get
				Return Me.dcCreLugH3
			End Get
		End Property
		
		Public ReadOnly Property CreAgoH3Column() As Data.DataColumn
			Get
				Return Me.dcCreAgoH3
			End Get
		End Property
		
		Public ReadOnly Property CreSetH3Column() As Data.DataColumn
			Get
				Return Me.dcCreSetH3
			End Get
		End Property
		
		Public ReadOnly Property CreOttH3Column() As Data.DataColumn
			Get
				Return Me.dcCreOttH3
			End Get
		End Property
		
		Public ReadOnly Property CreNovH3Column() As Data.DataColumn
			Get
				Return Me.dcCreNovH3
			End Get
		End Property
		
		Public ReadOnly Property CreDicH3Column() As Data.DataColumn
			Get
				Return Me.dcCreDicH3
			End Get
		End Property
		
		Public ReadOnly Property ImpDaPDSColumn() As Data.DataColumn
			Get
				Return Me.dcImpDaPDS
			End Get
		End Property
		
		Public ReadOnly Property NoTrasfF24I2Column() As Data.DataColumn
			Get
				Return Me.dcNoTrasfF24I2
			End Get
		End Property
		
		Public ReadOnly Property AnnoP8Column() As Data.DataColumn
			Get
				Return Me.dcAnnoP8
			End Get
		End Property
		
		Public ReadOnly Property CreP8IColumn() As Data.DataColumn
			Get
				Return Me.dcCreP8I
			End Get
		End Property
		
		Public ReadOnly Property CreP8IIColumn() As Data.DataColumn
			Get
				Return Me.dcCreP8II
			End Get
		End Property
		
		Public ReadOnly Property CreP8IIIColumn() As Data.DataColumn
			Get
				Return Me.dcCreP8III
			End Get
		End Property
		
		Public ReadOnly Property NoTrasfF24I9Column() As Data.DataColumn
			Get
				Return Me.dcNoTrasfF24I9
			End Get
		End Property
		
		Public ReadOnly Property AnnoI9Column() As Data.DataColumn
			Get
				Return Me.dcAnnoI9
			End Get
		End Property
		
		Public ReadOnly Property TrasfF24_11Column() As Data.DataColumn
			Get
				Return Me.dcTrasfF24_11
			End Get
		End Property
		
		Public ReadOnly Property AnnoL5Column() As Data.DataColumn
			Get
				Return Me.dcAnnoL5
			End Get
		End Property
		
		Public ReadOnly Property CredCedN2Column() As Data.DataColumn
			Get
				Return Me.dcCredCedN2
			End Get
		End Property
		
		Public ReadOnly Property CredCedP3Column() As Data.DataColumn
			Get
				Return Me.dcCredCedP3
			End Get
		End Property
		
		Public ReadOnly Property AnnoP3Column() As Data.DataColumn
			Get
				Return Me.dcAnnoP3
			End Get
		End Property
		
		Public ReadOnly Property AnnoS1Column() As Data.DataColumn
			Get
				Return Me.dcAnnoS1
			End Get
		End Property
		
		Public ReadOnly Property AnnoL7Column() As Data.DataColumn
			Get
				Return Me.dcAnnoL7
			End Get
		End Property
		
		Public ReadOnly Property AnnoM8Column() As Data.DataColumn
			Get
				Return Me.dcAnnoM8
			End Get
		End Property
		
		Public ReadOnly Property AnnoG8Column() As Data.DataColumn
			Get
				Return Me.dcAnnoG8
			End Get
		End Property
		
		Public ReadOnly Property AnnoN3Column() As Data.DataColumn
			Get
				Return Me.dcAnnoN3
			End Get
		End Property
		
		Public ReadOnly Property TrimSolRif23Column() As Data.DataColumn
			Get
				Return Me.dcTrimSolRif23
			End Get
		End Property
		
		Public ReadOnly Property AnnoRicCre23Column() As Data.DataColumn
			Get
				Return Me.dcAnnoRicCre23
			End Get
		End Property
		
		Public ReadOnly Property CalU3Column() As Data.DataColumn
			Get
				Return Me.dcCalU3
			End Get
		End Property
		
		Public ReadOnly Property NoTrasfF2423Column() As Data.DataColumn
			Get
				Return Me.dcNoTrasfF2423
			End Get
		End Property
		
		''' <summary>
		''' This is the fifth and last value of the FindByKey lookup, after the four Chiave columns.
		''' Sys_Identity and Sys_NumDic below take no part in that lookup.
		''' </summary>
		Public ReadOnly Property Sys_NumArcColumn() As Data.DataColumn
			Get
				Return Me.dcSys_NumArc
			End Get
		End Property
		
		Public ReadOnly Property Sys_IdentityColumn() As Data.DataColumn
			Get
				Return Me.dcSys_Identity
			End Get
		End Property
		
		Public ReadOnly Property Sys_NumDicColumn() As Data.DataColumn
			Get
				Return Me.dcSys_NumDic
			End Get
		End Property
		
		''' <summary>
		''' This is the same number as Rows.Count, so it includes rows still in the Deleted state.
		''' For example, 10 rows with 2 deleted give 10, and 8 once AcceptChanges has run.
		''' </summary>
		Public ReadOnly Property Count() As Integer
			Get
				Return Me.Rows.Count
			End Get
		End Property
		
		''' <summary>
		''' The index is zero-based over Rows, valid from 0 to Count - 1, and any other value throws
		''' IndexOutOfRangeException. Rows marked Deleted but not yet accepted are still returned,
		''' and reading their current values throws DeletedRowInaccessibleException.
		''' </summary>
		Public Default ReadOnly Property Item(ByVal index As Integer) As _750_097Row
			Get
				Return CType(Me.Rows(index),_750_097Row)
			End Get
		End Property
		
        ''' <summary>
        ''' Returns a table with the same columns, primary key and constraints as this one but with
        ''' no rows, because a DataTable clone copies structure only. Callers that need the data
        ''' must import or merge it into the copy afterwards.
        ''' </summary>
        Public Overrides Function Clone() As Data.DataTable
            ' If the base clone ever returned a table of any other type, CType would throw
            ' InvalidCastException here rather than return Nothing.
            Dim cln As _750_097DataTable = CType(MyBase.Clone, _750_097DataTable)
            ' InitVars is called on the copy, not on Me, and before the copy is returned. The copy
            ' is a separate instance whose column properties read bridator own dc fields, so it is the
            ' copy that must be prepared before any caller touches it.
            cln.InitVars()
            Return cln
        End Function
		
		''' <summary>
		''' NewRow gives a detached row filled with each column's DefaultValue. Until Add_750_097Row
		''' is called, the row is not in Rows, is not counted by Count and cannot be found by
		''' FindByKey.
		''' </summary>
		Public Function New_750_097Row() As _750_097Row
			Return CType(Me.NewRow,_750_097Row)
		End Function
		
		''' <summary>
		''' Rows.Remove takes the row out at once and accepts the change, so no Deleted row is left
		''' for a later adapter update to send to the database. Call the row's Delete method instead
		''' when the removal has to be persisted. Passing a row that does not belong to this table
		''' throws.
		''' </summary>
		Public Sub Remove_750_097Row(ByVal row As _750_097Row)
			Me.Rows.Remove(row)
		End Sub
		
		''' <summary>
		''' The row must be detached and created by this table, normally through New_750_097Row. A
		''' row that belongs to another table, or that is already in Rows, causes an
		''' ArgumentException. While constraints are enforced, a duplicate of the five-part key
		''' raises ConstraintException, and a null in a key column is rejected. A successfully added
		''' row is in the Added state.
		''' </summary>
		Public Sub Add_750_097Row(ByVal row As _750_097Row)
			Me.Rows.Add(row)
		End Sub
		
		''' <summary>
		''' Enumerates Rows in index order and yields the same objects as Item. The items are typed
		''' as Object, so a For Each loop whose variable is declared as _750_097Row casts each one,
		''' and that cast holds because of NewRowFromBuilder.
		''' </summary>
		Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
			Return Me.Rows.GetEnumerator
		End Function
		
		''' <summary>
		''' The base DataTable calls this whenever it creates a row, for example through NewRow,
		''' loading or importing, so every row held by this table is a _750_097Row. The casts in
		''' Item, New_750_097Row and FindByKey rely on this, and changing the type here would break
		''' all three.
		''' </summary>
		Protected Overrides Function NewRowFromBuilder(ByVal builder As Data.DataRowBuilder) As Data.DataRow
			Return New _750_097Row(builder)
		End Function
		
		''' <summary>
		''' Must name the same type that NewRowFromBuilder creates. The base DataTable uses it to
		''' allocate typed row arrays, such as the array returned by Select, so a mismatch would
		''' surface there as a cast or array type error.
		''' </summary>
		Protected Overrides Function GetRowType() As System.Type
			Return GetType(_750_097Row)
		End Function
		
		''' <summary>
		''' Looks a row up by the table's primary key. The five values are matched to the PrimaryKey
		''' columns by position, so the argument order must follow the key's column order, and
		''' Nothing is returned when no row matches. Rows.Find throws MissingPrimaryKeyException
		''' when the table has no primary key, and ArgumentException when the key does not have
		''' exactly five columns. String values are compared using the table's CaseSensitive and
		''' Locale settings, so the same text in a different case may or may not match.
		''' </summary>
		Public Function FindByKey(ByVal ChiavePadreDic As String, ByVal ChiavePadreCustom As String, ByVal ChiaveCustom As String, ByVal ChiaveMov As String, ByVal Sys_NumArc As String) As _750_097Row
			' A found row always casts, because every row of this table comes from
			' NewRowFromBuilder. A Nothing result simply casts to Nothing.
			Return CType(Me.Rows.Find(New Object() {ChiavePadreDic, ChiavePadreCustom, ChiaveCustom, ChiaveMov, Sys_NumArc}),_750_097Row)
		End Function
	End Class
	
	<System.Diagnostics.DebuggerStepThrough()>  _
	Partial Public Class _750_097Row
		Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
		
		''' <summary>
		''' Friend, so code outside this assembly cannot build rows directly and has to go through
		''' New_750_097Row. The builder is supplied by the base DataTable when it calls
		''' NewRowFromBuilder.
		''' </summary>
		Friend Sub New(ByVal rb As Data.DataRowBuilder)
			MyBase.New(rb)
			' Table is already set by MyBase.New from the builder. The cast therefore succeeds for
			' rows built by this table class, and a builder belonging to a table of another type
			' would make it throw InvalidCastException.
			Me.dt750_097 = CType(Me.Table,_750_097DataTable)
		End Sub
		
	End Class
	
End Class
