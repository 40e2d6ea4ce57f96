Imports System
Imports System.Data

Imports Bridator.Framework.Base.Serv_DefBase
Partial Public Class dsTmpTraSP
    Inherits DataSetBase
    

    ''' <summary>
    '''  Represents the strongly named DataTable class.
    ''' </summary>
    Partial Public Class X808ACDataTable
        Inherits DataTableBase
        Implements IEnumerable


#Region "Inizializzazione Classe"

        '''<summary>
        '''Inizializzazione della classe
        '''</summary>
        '''<remarks>
        '''</remarks>
        Private Sub InitClass()

            ' This column sets no MaxLength and records an original length of 0, so it adds
            ' nothing to the RetLenTab total.
            Me.dcX808_DB7502024TCO = New DataColumn("X808_DB7502024TCO", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcX808_DB7502024TCO.ExtendedProperties.Add("ExtTipoCampoOrg", 0)
            Me.dcX808_DB7502024TCO.ExtendedProperties.Add("ExtLenCampoOrg", 0)
            Me.dcX808_DB7502024TCO.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX808_DB7502024TCO.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX808_DB7502024TCO.ExtendedProperties.Add("ExtDescrizioneOrg", "QUADRO AC (Contabilita')")
            MyBase.Columns.Add(Me.dcX808_DB7502024TCO)

            Me.dcX808_FLAG = New DataColumn("X808_FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' MaxLength equals ExtLenCampoOrg so that the row setter's Left cut and the column
            ' limit agree.
            Me.dcX808_FLAG.MaxLength = 1
            Me.dcX808_FLAG.ExtendedProperties.Add("ExtTipoCampoOrg", 1)
            Me.dcX808_FLAG.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX808_FLAG.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX808_FLAG.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX808_FLAG.ExtendedProperties.Add("ExtDescrizioneOrg", "Identificatore Record")
            MyBase.Columns.Add(Me.dcX808_FLAG)

            Me.dcX808_Chiave = New DataColumn("X808_Chiave", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcX808_Chiave.MaxLength = 2
            Me.dcX808_Chiave.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX808_Chiave.ExtendedProperties.Add("ExtLenCampoOrg", 2)
            Me.dcX808_Chiave.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX808_Chiave.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX808_Chiave.ExtendedProperties.Add("ExtDescrizioneOrg", "KEY")
            MyBase.Columns.Add(Me.dcX808_Chiave)

            Me.dcX808_CodFis = New DataColumn("X808_CodFis", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' The setter truncates with Left to this same length of 11. Changing one without the
            ' other makes long values throw on assignment.
            Me.dcX808_CodFis.MaxLength = 11
            Me.dcX808_CodFis.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX808_CodFis.ExtendedProperties.Add("ExtLenCampoOrg", 11)
            Me.dcX808_CodFis.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX808_CodFis.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX808_CodFis.ExtendedProperties.Add("ExtDescrizioneOrg", "CODICE FISCALE (CHIAVE)")
            MyBase.Columns.Add(Me.dcX808_CodFis)

            Me.dcX808_SubIns = New DataColumn("X808_SubIns", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcX808_SubIns.MaxLength = 1
            Me.dcX808_SubIns.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX808_SubIns.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX808_SubIns.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX808_SubIns.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX808_SubIns.ExtendedProperties.Add("ExtDescrizioneOrg", "SUBCODICE INSERIMENTO (CHIAVE)")
            MyBase.Columns.Add(Me.dcX808_SubIns)

            ' DateTime columns have no default, so they stay DBNull until set. Their original
            ' length of 8 is part of the RetLenTab total.
            Me.dcX808_IniPer = New DataColumn("X808_IniPer", GetType(System.DateTime), Nothing, System.Data.MappingType.Element)
            Me.dcX808_IniPer.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX808_IniPer.ExtendedProperties.Add("ExtLenCampoOrg", 8)
            Me.dcX808_IniPer.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX808_IniPer.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX808_IniPer.ExtendedProperties.Add("ExtDescrizioneOrg", "DATA INIZIO ESERCIZIO (CHIAVE)")
            MyBase.Columns.Add(Me.dcX808_IniPer)

            Me.dcX808_FinPer = New DataColumn("X808_FinPer", GetType(System.DateTime), Nothing, System.Data.MappingType.Element)
            Me.dcX808_FinPer.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX808_FinPer.ExtendedProperties.Add("ExtLenCampoOrg", 8)
            Me.dcX808_FinPer.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX808_FinPer.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX808_FinPer.ExtendedProperties.Add("ExtDescrizioneOrg", "DATA FINE ESERCIZIO (CHIAVE)")
            MyBase.Columns.Add(Me.dcX808_FinPer)

            ' Boolean columns get DefaultValue False, so a new row reads False instead of DBNull.
            ' Their original length of 1 still counts in RetLenTab.
            Me.dcX808_Simulazione = New DataColumn("X808_Simulazione", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            Me.dcX808_Simulazione.DefaultValue = False
            Me.dcX808_Simulazione.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX808_Simulazione.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX808_Simulazione.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX808_Simulazione.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX808_Simulazione.ExtendedProperties.Add("ExtDescrizioneOrg", "BARRARE CON X SE SIMULAZIONE (CHIAVE)")
            MyBase.Columns.Add(Me.dcX808_Simulazione)

            Me.dcX808_TipoDich = New DataColumn("X808_TipoDich", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcX808_TipoDich.MaxLength = 1
            Me.dcX808_TipoDich.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX808_TipoDich.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX808_TipoDich.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX808_TipoDich.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX808_TipoDich.ExtendedProperties.Add("ExtDescrizioneOrg", "TIPO DICHIARAZIONE (CHIAVE)")
            MyBase.Columns.Add(Me.dcX808_TipoDich)

            Me.dcX808_CodFisC = New DataColumn("X808_CodFisC", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Original length 16, larger than the 11 used for X808_CodFis. Each column keeps bridator
            ' own limit.
            Me.dcX808_CodFisC.MaxLength = 16
            Me.dcX808_CodFisC.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX808_CodFisC.ExtendedProperties.Add("ExtLenCampoOrg", 16)
            Me.dcX808_CodFisC.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX808_CodFisC.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX808_CodFisC.ExtendedProperties.Add("ExtDescrizioneOrg", "Codice fiscale")
            MyBase.Columns.Add(Me.dcX808_CodFisC)

            Me.dcX808_Denominazione = New DataColumn("X808_Denominazione", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' At 40 characters this is the widest field, and the largest single part of the 190
            ' total.
            Me.dcX808_Denominazione.MaxLength = 40
            Me.dcX808_Denominazione.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX808_Denominazione.ExtendedProperties.Add("ExtLenCampoOrg", 40)
            Me.dcX808_Denominazione.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX808_Denominazione.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX808_Denominazione.ExtendedProperties.Add("ExtDescrizioneOrg", "Denominazione")
            MyBase.Columns.Add(Me.dcX808_Denominazione)

            Me.dcX808_AC2_CodCom = New DataColumn("X808_AC2_CodCom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcX808_AC2_CodCom.MaxLength = 4
            Me.dcX808_AC2_CodCom.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX808_AC2_CodCom.ExtendedProperties.Add("ExtLenCampoOrg", 4)
            Me.dcX808_AC2_CodCom.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX808_AC2_CodCom.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX808_AC2_CodCom.ExtendedProperties.Add("ExtDescrizioneOrg", "Codice ISTAT Comune")
            MyBase.Columns.Add(Me.dcX808_AC2_CodCom)

            ' Same default as X808_Simulazione: new rows start at False, not DBNull.
            Me.dcX808_AC2_FlagLoc = New DataColumn("X808_AC2_FlagLoc", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            Me.dcX808_AC2_FlagLoc.DefaultValue = False
            Me.dcX808_AC2_FlagLoc.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX808_AC2_FlagLoc.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX808_AC2_FlagLoc.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX808_AC2_FlagLoc.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX808_AC2_FlagLoc.ExtendedProperties.Add("ExtDescrizioneOrg", "Flag per Tabella Comuni")
            MyBase.Columns.Add(Me.dcX808_AC2_FlagLoc)

            Me.dcX808_AC2_Comune = New DataColumn("X808_AC2_Comune", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcX808_AC2_Comune.MaxLength = 28
            Me.dcX808_AC2_Comune.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX808_AC2_Comune.ExtendedProperties.Add("ExtLenCampoOrg", 28)
            Me.dcX808_AC2_Comune.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX808_AC2_Comune.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX808_AC2_Comune.ExtendedProperties.Add("ExtDescrizioneOrg", "Comune domicilio fiscale")
            MyBase.Columns.Add(Me.dcX808_AC2_Comune)

            ' MaxLength applies only to string columns. The original length of this Decimal column
            ' lives only in the extended properties.
            Me.dcX808_AC2_TerUrb = New DataColumn("X808_AC2_TerUrb", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX808_AC2_TerUrb.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX808_AC2_TerUrb.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX808_AC2_TerUrb.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX808_AC2_TerUrb.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX808_AC2_TerUrb.ExtendedProperties.Add("ExtDescrizioneOrg", "Terreno/Urbano")
            MyBase.Columns.Add(Me.dcX808_AC2_TerUrb)

            Me.dcX808_AC2_UrbCom = New DataColumn("X808_AC2_UrbCom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcX808_AC2_UrbCom.MaxLength = 3
            Me.dcX808_AC2_UrbCom.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX808_AC2_UrbCom.ExtendedProperties.Add("ExtLenCampoOrg", 3)
            Me.dcX808_AC2_UrbCom.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX808_AC2_UrbCom.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX808_AC2_UrbCom.ExtendedProperties.Add("ExtDescrizioneOrg", "Sezione Urbana/Comune catastale")
            MyBase.Columns.Add(Me.dcX808_AC2_UrbCom)

            Me.dcX808_AC2_Foglio = New DataColumn("X808_AC2_Foglio", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcX808_AC2_Foglio.MaxLength = 4
            Me.dcX808_AC2_Foglio.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX808_AC2_Foglio.ExtendedProperties.Add("ExtLenCampoOrg", 4)
            Me.dcX808_AC2_Foglio.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX808_AC2_Foglio.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX808_AC2_Foglio.ExtendedProperties.Add("ExtDescrizioneOrg", "Foglio")
            MyBase.Columns.Add(Me.dcX808_AC2_Foglio)

            Me.dcX808_AC2_PartC1 = New DataColumn("X808_AC2_PartC1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcX808_AC2_PartC1.MaxLength = 5
            Me.dcX808_AC2_PartC1.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX808_AC2_PartC1.ExtendedProperties.Add("ExtLenCampoOrg", 5)
            Me.dcX808_AC2_PartC1.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX808_AC2_PartC1.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX808_AC2_PartC1.ExtendedProperties.Add("ExtDescrizioneOrg", "Particella colonna 1")
            MyBase.Columns.Add(Me.dcX808_AC2_PartC1)

            Me.dcX808_AC2_PartC2 = New DataColumn("X808_AC2_PartC2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcX808_AC2_PartC2.MaxLength = 4
            Me.dcX808_AC2_PartC2.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX808_AC2_PartC2.ExtendedProperties.Add("ExtLenCampoOrg", 4)
            Me.dcX808_AC2_PartC2.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX808_AC2_PartC2.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX808_AC2_PartC2.ExtendedProperties.Add("ExtDescrizioneOrg", "Particella colonna 2")
            MyBase.Columns.Add(Me.dcX808_AC2_PartC2)

            Me.dcX808_AC2_SubAlt = New DataColumn("X808_AC2_SubAlt", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcX808_AC2_SubAlt.MaxLength = 4
            Me.dcX808_AC2_SubAlt.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX808_AC2_SubAlt.ExtendedProperties.Add("ExtLenCampoOrg", 4)
            Me.dcX808_AC2_SubAlt.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX808_AC2_SubAlt.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX808_AC2_SubAlt.ExtendedProperties.Add("ExtDescrizioneOrg", "Subalterno")
            MyBase.Columns.Add(Me.dcX808_AC2_SubAlt)

            ' Like the period dates, this DateTime column records an original length of 8 and is
            ' DBNull until assigned.
            Me.dcX808_AC3_AccData = New DataColumn("X808_AC3_AccData", GetType(System.DateTime), Nothing, System.Data.MappingType.Element)
            Me.dcX808_AC3_AccData.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX808_AC3_AccData.ExtendedProperties.Add("ExtLenCampoOrg", 8)
            Me.dcX808_AC3_AccData.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX808_AC3_AccData.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX808_AC3_AccData.ExtendedProperties.Add("ExtDescrizioneOrg", "Data (GGMMAAAA)")
            MyBase.Columns.Add(Me.dcX808_AC3_AccData)

            Me.dcX808_AC3_AccNum = New DataColumn("X808_AC3_AccNum", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcX808_AC3_AccNum.MaxLength = 9
            Me.dcX808_AC3_AccNum.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX808_AC3_AccNum.ExtendedProperties.Add("ExtLenCampoOrg", 9)
            Me.dcX808_AC3_AccNum.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX808_AC3_AccNum.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX808_AC3_AccNum.ExtendedProperties.Add("ExtDescrizioneOrg", "Numero")
            MyBase.Columns.Add(Me.dcX808_AC3_AccNum)

            Me.dcX808_AC3_AccCodPro = New DataColumn("X808_AC3_AccCodPro", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcX808_AC3_AccCodPro.MaxLength = 2
            Me.dcX808_AC3_AccCodPro.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX808_AC3_AccCodPro.ExtendedProperties.Add("ExtLenCampoOrg", 2)
            Me.dcX808_AC3_AccCodPro.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX808_AC3_AccCodPro.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX808_AC3_AccCodPro.ExtendedProperties.Add("ExtDescrizioneOrg", "Provincia ufficio Agenzia Entrate")
            MyBase.Columns.Add(Me.dcX808_AC3_AccCodPro)

            Me.dcX808_AC3_AccDesPro = New DataColumn("X808_AC3_AccDesPro", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcX808_AC3_AccDesPro.MaxLength = 28
            Me.dcX808_AC3_AccDesPro.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX808_AC3_AccDesPro.ExtendedProperties.Add("ExtLenCampoOrg", 28)
            Me.dcX808_AC3_AccDesPro.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX808_AC3_AccDesPro.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX808_AC3_AccDesPro.ExtendedProperties.Add("ExtDescrizioneOrg", "Descrizione provincia")
            MyBase.Columns.Add(Me.dcX808_AC3_AccDesPro)

        End Sub

#End Region


        Public ReadOnly Property X808_DB7502024TCOColumn() As DataColumn
            Get
                Return Me.dcX808_DB7502024TCO
            End Get
        End Property

        Public ReadOnly Property X808_FLAGColumn() As DataColumn
            Get
                Return Me.dcX808_FLAG
            End Get
        End Property

        Public ReadOnly Property X808_ChiaveColumn() As DataColumn
            Get
                Return Me.dcX808_Chiave
            End Get
        End Property

        Public ReadOnly Property X808_CodFisColumn() As DataColumn
            Get
                Return Me.dcX808_CodFis
            End Get
        End Property

        Public ReadOnly Property X808_SubInsColumn() As DataColumn
            Get
                Return Me.dcX808_SubIns
            End Get
        End Property

        Public ReadOnly Property X808_IniPerColumn() As DataColumn
            Get
                Return Me.dcX808_IniPer
            End Get
        End Property

        Public ReadOnly Property X808_FinPerColumn() As DataColumn
            Get
                Return Me.dcX808_FinPer
            End Get
        End Property

        Public ReadOnly Property X808_SimulazioneColumn() As DataColumn
            Get
                Return Me.dcX808_Simulazione
            End Get
        End Property

        Public ReadOnly Property X808_TipoDichColumn() As DataColumn
            Get
                Return Me.dcX808_TipoDich
            End Get
        End Property

        Public ReadOnly Property X808_CodFisCColumn() As DataColumn
            Get
                Return Me.dcX808_CodFisC
            End Get
        End Property

        Public ReadOnly Property X808_DenominazioneColumn() As DataColumn
            Get
                Return Me.dcX808_Denominazione
            End Get
        End Property

        Public ReadOnly Property X808_AC2_CodComColumn() As DataColumn
            Get
                Return Me.dcX808_AC2_CodCom
            End Get
        End Property

        Public ReadOnly Property X808_AC2_FlagLocColumn() As DataColumn
            Get
                Return Me.dcX808_AC2_FlagLoc
            End Get
        End Property

        Public ReadOnly Property X808_AC2_ComuneColumn() As DataColumn
            Get
                Return Me.dcX808_AC2_Comune
            End Get
        End Property

        Public ReadOnly Property X808_AC2_TerUrbColumn() As DataColumn
            Get
                Return Me.dcX808_AC2_TerUrb
            End Get
        End Property

        Public ReadOnly Property X808_AC2_UrbComColumn() As DataColumn
            Get
                Return Me.dcX808_AC2_UrbCom
            End Get
        End Property

        Public ReadOnly Property X808_AC2_FoglioColumn() As DataColumn
            Get
                Return Me.dcX808_AC2_Foglio
            End Get
        End Property

        Public ReadOnly Property X808_AC2_PartC1Column() As DataColumn
            Get
                Return Me.dcX808_AC2_PartC1
            End Get
        End Property

        Public ReadOnly Property X808_AC2_PartC2Column() As DataColumn
            Get
                Return Me.dcX808_AC2_PartC2
            End Get
        End Property

        Public ReadOnly Property X808_AC2_SubAltColumn() As DataColumn
            Get
                Return Me.dcX808_AC2_SubAlt
            End Get
        End Property

        Public ReadOnly Property X808_AC3_AccDataColumn() As DataColumn
            Get
                Return Me.dcX808_AC3_AccData
            End Get
        End Property

        Public ReadOnly Property X808_AC3_AccNumColumn() As DataColumn
            Get
                Return Me.dcX808_AC3_AccNum
            End Get
        End Property

        Public ReadOnly Property X808_AC3_AccCodProColumn() As DataColumn
            Get
                Return Me.dcX808_AC3_AccCodPro
            End Get
        End Property

        Public ReadOnly Property X808_AC3_AccDesProColumn() As DataColumn
            Get
                Return Me.dcX808_AC3_AccDesPro
            End Get
        End Property

        ''' <summary>
        ''' Same value as Rows.Count, so deleted rows that have not been accepted are still counted.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' The index is passed straight to Rows, so a value outside 0 to Count-1 throws there.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As X808ACRow
            Get
                Return CType(Me.Rows(index), X808ACRow)
            End Get
        End Property

        Public Overrides Function Clone() As DataTable
            ' The base class builds the copy, and InitVars is run on it before it is returned.
            ' Callers should use the result of Clone rather than copying this table's column
            ' fields.
            Dim C As X808ACDataTable = CType(MyBase.Clone(), X808ACDataTable)
            C.InitVars()
            Return C
        End Function

        ''' <summary>
        ''' The row is created detached. It belongs to the table only after AddX808ACRow.
        ''' </summary>
        Public Function NewX808ACRow() As X808ACRow
            Return CType(MyBase.NewRow(), X808ACRow)
        End Function

        ''' <summary>
        ''' Removing a row that is not in this table raises an exception from the Rows collection.
        ''' </summary>
        Public Sub RemoveX808ACRow(ByVal row As X808ACRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Adding a row that already belongs to a table raises an exception from the Rows
        ''' collection.
        ''' </summary>
        Public Sub AddX808ACRow(ByVal row As X808ACRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Yields the rows as Object, so callers need to cast each one to X808ACRow to use the
        ''' typed properties.
        ''' </summary>
        Public Function GetEnumerator() As IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' The base DataTable calls this for every new row. This is why NewRow and the cast in
        ''' NewX808ACRow yield X808ACRow instances.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New X808ACRow(builder)
        End Function

        ''' <summary>
        ''' Tells the base DataTable which row class the table holds. It must name the same type
        ''' that NewRowFromBuilder creates.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(X808ACRow)
        End Function

        '**********************************************************
        '** Property ExtProperty
        '**********************************************************
        Public ReadOnly Property ExtTipoCampoOrg(ByVal dc As DataColumn) As Integer
            Get
                ' A PropertyCollection returns Nothing for a missing key, and CType of Nothing to
                ' Integer gives 0. A column without this property therefore reads as 0 instead of
                ' failing. The same holds for the other Integer accessors below.
                Return CType(dc.ExtendedProperties("ExtTipoCampoOrg"), Integer)
            End Get
        End Property

        Public ReadOnly Property ExtLenCampoOrg(ByVal dc As DataColumn) As Integer
            Get
                Return CType(dc.ExtendedProperties("ExtLenCampoOrg"), Integer)
            End Get
        End Property

        ''' <summary>
        ''' Every column here, including string, date and Boolean ones, records 2 for this property.
        ''' </summary>
        Public ReadOnly Property ExtLenDec(ByVal dc As DataColumn) As Integer
            Get
                Return CType(dc.ExtendedProperties("ExtLenDec"), Integer)
            End Get
        End Property

        Public ReadOnly Property ExtTipoValidita(ByVal dc As DataColumn) As Integer
            Get
                Return CType(dc.ExtendedProperties("ExtTipoValidita"), Integer)
            End Get
        End Property


        '**********************************************************
        '** Property ExtTabella
        '**********************************************************
        Public ReadOnly Property RetLenTab() As Integer
            Get
                ' 190 is the sum of the ExtLenCampoOrg values set in InitClass
                ' (0+1+2+11+1+8+8+1+1+16+40+4+1+28+1+3+4+5+4+4+8+9+2+28). A column added, removed
                ' or resized there needs this total changed too.
                Return 190
            End Get
        End Property


        '**********************************************************
        '** Property ExtProperty
        '**********************************************************
        Public ReadOnly Property ExtDescrizioneOrg(ByVal dc As DataColumn) As String
            Get
                ' A column without this property returns Nothing.
                Return CType(dc.ExtendedProperties("ExtDescrizioneOrg"), String)
            End Get
        End Property

    End Class

    ''' <summary>
    '''  Represents strongly named DataRow class.
    ''' </summary>
    <DebuggerStepThrough()> _
    Partial Public Class X808ACRow
        Inherits DataRow

        ''' <summary>
        ''' Cached typed table, so the properties below can reach the column objects without casting
        ''' Table on every access.
        ''' </summary>
        Private dtX808AC As X808ACDataTable

        ''' <summary>
        ''' Rows are only built through the table's DataRowBuilder. Table is therefore always an
        ''' X808ACDataTable, and the cast cannot fail for rows created by NewRow.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.dtX808AC = CType(Table, X808ACDataTable)
        End Sub

        Public Property X808_DB7502024TCO() As String
            Get
                Try
                    ' Unset values read as "" because the DBNull cast failure is caught. Only
                    ' InvalidCastException is handled.
                    Return CType(Me(Me.dtX808AC.X808_DB7502024TCOColumn), String)
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                ' An empty string or Nothing clears the field to DBNull rather than storing "".
                If Value = "" Then
                    Me(Me.dtX808AC.X808_DB7502024TCOColumn) = Convert.DBNull
                    Exit Property
                End If

                Me(Me.dtX808AC.X808_DB7502024TCOColumn) = Microsoft.VisualBasic.Left(Value, 0)
            End Set
        End Property

        Public Property X808_FLAG() As String
            Get
                Try
                    Return CType(Me(Me.dtX808AC.X808_FLAGColumn), String)
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                ' An empty value or Nothing is stored as DBNull, which the getter returns as "".
                If Value = "" Then
                    Me(Me.dtX808AC.X808_FLAGColumn) = Convert.DBNull
                    Exit Property
                End If

                ' Only the first character is kept, matching MaxLength 1.
                Me(Me.dtX808AC.X808_FLAGColumn) = Microsoft.VisualBasic.Left(Value, 1)
            End Set
        End Property

        Public Property X808_Chiave() As String
            Get
                Try
                    Return CType(Me(Me.dtX808AC.X808_ChiaveColumn), String)
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                ' Clearing rule as for the other string fields: "" and Nothing become DBNull.
                If Value = "" Then
                    Me(Me.dtX808AC.X808_ChiaveColumn) = Convert.DBNull
                    Exit Property
                End If

                ' Keeps at most 2 characters. For example, "ABC" is stored as "AB".
                Me(Me.dtX808AC.X808_ChiaveColumn) = Microsoft.VisualBasic.Left(Value, 2)
            End Set
        End Property

        Public Property X808_CodFis() As String
            Get
                Try
                    ' A DBNull value cannot be cast to String and raises InvalidCastException, so
                    ' an unset field reads as "". Other exceptions, such as reading a deleted or
                    ' detached row, are not caught and reach the caller.
                    Return CType(Me(Me.dtX808AC.X808_CodFisColumn), String)
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                ' In Visual Basic, Nothing compares equal to "". So both an empty string and
                ' Nothing clear the field to DBNull, and the getter then reads it back as "".
                If Value = "" Then
                    Me(Me.dtX808AC.X808_CodFisColumn) = Convert.DBNull
                    Exit Property
                End If

                ' Left cuts the value to the column's MaxLength of 11 before it is stored. Without
                ' it, a longer string would make the DataColumn throw on assignment. For example,
                ' a 14-character "ABCDEFGHIJKLMN" is stored as "ABCDEFGHIJK".
                Me(Me.dtX808AC.X808_CodFisColumn) = Microsoft.VisualBasic.Left(Value, 11)
            End Set
        End Property

        Public Property X808_SubIns() As String
            Get
                Try
                    Return CType(Me(Me.dtX808AC.X808_SubInsColumn), String)
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                ' "" and Nothing both clear the field to DBNull.
                If Value = "" Then
                    Me(Me.dtX808AC.X808_SubInsColumn) = Convert.DBNull
                    Exit Property
                End If

                ' Only the first character is kept. For example, "XY" is stored as "X".
                Me(Me.dtX808AC.X808_SubInsColumn) = Microsoft.VisualBasic.Left(Value, 1)
            End Set
        End Property

    End Class

End Class
