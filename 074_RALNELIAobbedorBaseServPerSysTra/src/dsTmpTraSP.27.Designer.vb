Option Strict Off
Option Explicit On

Imports System

Partial Public Class dsTmpTraSP
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class X817RXRow
        Inherits Global.System.Data.DataRow
        
        Private dtX817RX As X817RXDataTable
        
        Public Property X817_CodFis() As String
            Get
                Try 
                    Return CType(Me(Me.dtX817RX.X817_CodFisColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX817RX.X817_CodFisColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX817RX.X817_CodFisColumn) = Microsoft.VisualBasic.Left(value, 11)
                End If
            End Set
        End Property
        
        Public Property X817_SubIns() As String
            Get
                Try 
                    Return CType(Me(Me.dtX817RX.X817_SubInsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX817RX.X817_SubInsColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX817RX.X817_SubInsColumn) = Microsoft.VisualBasic.Left(value, 1)
                End If
            End Set
        End Property
        
        Public Property X817_IniPer() As Date
            Get
                Try 
                    Return CType(Me(Me.dtX817RX.X817_IniPerColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Return New System.DateTime(0)
                End Try
            End Get
            Set
                If (value = New System.DateTime(0)) Then
                    Me(Me.dtX817RX.X817_IniPerColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX817RX.X817_IniPerColumn) = value
                End If
            End Set
        End Property
        
        Public Property X817_FinPer() As Date
            Get
                Try 
                    Return CType(Me(Me.dtX817RX.X817_FinPerColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Return New System.DateTime(0)
                End Try
            End Get
            Set
                If (value = New System.DateTime(0)) Then
                    Me(Me.dtX817RX.X817_FinPerColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX817RX.X817_FinPerColumn) = value
                End If
            End Set
        End Property
        
        Public Property X817_Simulazione() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX817RX.X817_SimulazioneColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return false
                End Try
            End Get
            Set
                If (value = false) Then
                    Me(Me.dtX817RX.X817_SimulazioneColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX817RX.X817_SimulazioneColumn) = value
                End If
            End Set
        End Property
        
        Public Property X817_TipoDich() As String
            Get
                Try 
                    Return CType(Me(Me.dtX817RX.X817_TipoDichColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX817RX.X817_TipoDichColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX817RX.X817_TipoDichColumn) = Microsoft.VisualBasic.Left(value, 1)
                End If
            End Set
        End Property
        
        Public Property X817_CompVO() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX817RX.X817_CompVOColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return false
                End Try
            End Get
            Set
                If (value = false) Then
                    Me(Me.dtX817RX.X817_CompVOColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX817RX.X817_CompVOColumn) = value
                End If
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()>  _
    Partial Public Class X818IRAPDataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements Global.System.Collections.IEnumerable
        
        Private dcX818_DB7502024TCO As Global.System.Data.DataColumn
        
        Private dcX818_FLAG As Global.System.Data.DataColumn
        
        Private dcX818_Chiave As Global.System.Data.DataColumn
        
        Private dcX818_CodFis As Global.System.Data.DataColumn
        
        Private dcX818_SubIns As Global.System.Data.DataColumn
        
        Private dcX818_IniPer As Global.System.Data.DataColumn
        
        Private dcX818_FinPer As Global.System.Data.DataColumn
        
        Private dcX818_Simulazione As Global.System.Data.DataColumn
        
        Private dcX818_TipoDich As Global.System.Data.DataColumn
        
        Private dcX818_Filler02 As Global.System.Data.DataColumn
        
        Private dcX818_IS1c2 As Global.System.Data.DataColumn
        
        Private dcX818_Filler03 As Global.System.Data.DataColumn
        
        Private dcX818_Filler01 As Global.System.Data.DataColumn
        
        Private dcX818_Filler04 As Global.System.Data.DataColumn
        
        Private dcX818_Filler05 As Global.System.Data.DataColumn
        
        Private dcX818_Filler06 As Global.System.Data.DataColumn
        
        Private dcX818_IS4DiCuiAdd As Global.System.Data.DataColumn
        
        Private dcX818_IS4c3 As Global.System.Data.DataColumn
        
        Private dcX818_IS5c2 As Global.System.Data.DataColumn
        
        Private dcX818_Filler07 As Global.System.Data.DataColumn
        
        Private dcX818_Filler08 As Global.System.Data.DataColumn
        
        Private dcX818_Filler09 As Global.System.Data.DataColumn
        
        Private dcX818_LavStag As Global.System.Data.DataColumn
        
        Private dcX818_DedCosRes As Global.System.Data.DataColumn
        
        Private dcX818_IS9 As Global.System.Data.DataColumn
        
        Private dcX818_IS11c2 As Global.System.Data.DataColumn
        
        Friend Sub New()
            MyBase.New("X818IRAP")
            Me.InitClass
            Me.NomeDatabase = ""
            Me.OrdineAggiornamento = 0
        End Sub
        
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table.TableName)
            Me.NomeDatabase = ""
            Me.OrdineAggiornamento = 0
        End Sub
        
        Friend Sub InitVars()
            Me.dcX818_DB7502024TCO = MyBase.Columns("X818_DB7502024TCO")
            Me.dcX818_FLAG = MyBase.Columns("X818_FLAG")
            Me.dcX818_Chiave = MyBase.Columns("X818_Chiave")
            Me.dcX818_CodFis = MyBase.Columns("X818_CodFis")
            Me.dcX818_SubIns = MyBase.Columns("X818_SubIns")
            Me.dcX818_IniPer = MyBase.Columns("X818_IniPer")
            Me.dcX818_FinPer = MyBase.Columns("X818_FinPer")
            Me.dcX818_Simulazione = MyBase.Columns("X818_Simulazione")
            Me.dcX818_TipoDich = MyBase.Columns("X818_TipoDich")
            Me.dcX818_Filler02 = MyBase.Columns("X818_Filler02")
            Me.dcX818_IS1c2 = MyBase.Columns("X818_IS1c2")
            Me.dcX818_Filler03 = MyBase.Columns("X818_Filler03")
            Me.dcX818_Filler01 = MyBase.Columns("X818_Filler01")
            Me.dcX818_Filler04 = MyBase.Columns("X818_Filler04")
            Me.dcX818_Filler05 = MyBase.Columns("X818_Filler05")
            Me.dcX818_Filler06 = MyBase.Columns("X818_Filler06")
            Me.dcX818_IS4DiCuiAdd = MyBase.Columns("X818_IS4DiCuiAdd")
            Me.dcX818_IS4c3 = MyBase.Columns("X818_IS4c3")
            Me.dcX818_IS5c2 = MyBase.Columns("X818_IS5c2")
            Me.dcX818_Filler07 = MyBase.Columns("X818_Filler07")
            Me.dcX818_Filler08 = MyBase.Columns("X818_Filler08")
            Me.dcX818_Filler09 = MyBase.Columns("X818_Filler09")
            Me.dcX818_LavStag = MyBase.Columns("X818_LavStag")
            Me.dcX818_DedCosRes = MyBase.Columns("X818_DedCosRes")
            Me.dcX818_IS9 = MyBase.Columns("X818_IS9")
            Me.dcX818_IS11c2 = MyBase.Columns("X818_IS11c2")
        End Sub
        
        Private Sub InitClass()
            Me.dcX818_DB7502024TCO = New Global.System.Data.DataColumn("X818_DB7502024TCO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX818_DB7502024TCO.ExtendedProperties.Add("ExtTipoCampoOrg", 0)
            Me.dcX818_DB7502024TCO.ExtendedProperties.Add("ExtLenCampoOrg", 0)
            Me.dcX818_DB7502024TCO.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX818_DB7502024TCO.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX818_DB7502024TCO.ExtendedProperties.Add("ExtDescrizioneOrg", "PROSPETTO IRAP IS1-IS11")
            MyBase.Columns.Add(Me.dcX818_DB7502024TCO)
            Me.dcX818_FLAG = New Global.System.Data.DataColumn("X818_FLAG", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX818_FLAG.MaxLength = 1
            Me.dcX818_FLAG.ExtendedProperties.Add("ExtTipoCampoOrg", 1)
            Me.dcX818_FLAG.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX818_FLAG.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX818_FLAG.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX818_FLAG.ExtendedProperties.Add("ExtDescrizioneOrg", "Identificatore Record")
            MyBase.Columns.Add(Me.dcX818_FLAG)
            Me.dcX818_Chiave = New Global.System.Data.DataColumn("X818_Chiave", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX818_Chiave.MaxLength = 2
            Me.dcX818_Chiave.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX818_Chiave.ExtendedProperties.Add("ExtLenCampoOrg", 2)
            Me.dcX818_Chiave.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX818_Chiave.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX818_Chiave.ExtendedProperties.Add("ExtDescrizioneOrg", "KEY")
            MyBase.Columns.Add(Me.dcX818_Chiave)
            Me.dcX818_CodFis = New Global.System.Data.DataColumn("X818_CodFis", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX818_CodFis.MaxLength = 11
            Me.dcX818_CodFis.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX818_CodFis.ExtendedProperties.Add("ExtLenCampoOrg", 11)
            Me.dcX818_CodFis.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX818_CodFis.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX818_CodFis.ExtendedProperties.Add("ExtDescrizioneOrg", "CODICE FISCALE (CHIAVE)")
            MyBase.Columns.Add(Me.dcX818_CodFis)
            Me.dcX818_SubIns = New Global.System.Data.DataColumn("X818_SubIns", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX818_SubIns.MaxLength = 1
            Me.dcX818_SubIns.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX818_SubIns.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX818_SubIns.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX818_SubIns.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX818_SubIns.ExtendedProperties.Add("ExtDescrizioneOrg", "SUBCODICE INSERIMENTO (CHIAVE)")
            MyBase.Columns.Add(Me.dcX818_SubIns)
            Me.dcX818_IniPer = New Global.System.Data.DataColumn("X818_IniPer", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX818_IniPer.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX818_IniPer.ExtendedProperties.Add("ExtLenCampoOrg", 8)
            Me.dcX818_IniPer.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX818_IniPer.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX818_IniPer.ExtendedProperties.Add("ExtDescrizioneOrg", "DATA INIZIO ESERCIZIO (CHIAVE)")
            MyBase.Columns.Add(Me.dcX818_IniPer)
            Me.dcX818_FinPer = New Global.System.Data.DataColumn("X818_FinPer", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX818_FinPer.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX818_FinPer.ExtendedProperties.Add("ExtLenCampoOrg", 8)
            Me.dcX818_FinPer.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX818_FinPer.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX818_FinPer.ExtendedProperties.Add("ExtDescrizioneOrg", "DATA FINE ESERCIZIO (CHIAVE)")
            MyBase.Columns.Add(Me.dcX818_FinPer)
            Me.dcX818_Simulazione = New Global.System.Data.DataColumn("X818_Simulazione", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX818_Simulazione.DefaultValue = False
            Me.dcX818_Simulazione.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX818_Simulazione.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX818_Simulazione.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX818_Simulazione.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX818_Simulazione.ExtendedProperties.Add("ExtDescrizioneOrg", "BARRARE CON X SE SIMULAZIONE (CHIAVE)")
            MyBase.Columns.Add(Me.dcX818_Simulazione)
            Me.dcX818_TipoDich = New Global.System.Data.DataColumn("X818_TipoDich", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX818_TipoDich.MaxLength = 1
            Me.dcX818_TipoDich.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX818_TipoDich.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX818_TipoDich.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX818_TipoDich.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX818_TipoDich.ExtendedProperties.Add("ExtDescrizioneOrg", "TIPO DICHIARAZIONE (CHIAVE)")
            MyBase.Columns.Add(Me.dcX818_TipoDich)
            Me.dcX818_Filler02 = New Global.System.Data.DataColumn("X818_Filler02", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX818_Filler02.MaxLength = 6
            Me.dcX818_Filler02.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX818_Filler02.ExtendedProperties.Add("ExtLenCampoOrg", 6)
            Me.dcX818_Filler02.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX818_Filler02.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX818_Filler02.ExtendedProperties.Add("ExtDescrizioneOrg", "FILLER")
            MyBase.Columns.Add(Me.dcX818_Filler02)
            Me.dcX818_IS1c2 = New Global.System.Data.DataColumn("X818_IS1c2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX818_IS1c2.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX818_IS1c2.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX818_IS1c2.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX818_IS1c2.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX818_IS1c2.ExtendedProperties.Add("ExtDescrizioneOrg", "IS1 col.2 Contrib. assic. deduz.")
            MyBase.Columns.Add(Me.dcX818_IS1c2)
            Me.dcX818_Filler03 = New Global.System.Data.DataColumn("X818_Filler03", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX818_Filler03.MaxLength = 6
            Me.dcX818_Filler03.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX818_Filler03.ExtendedProperties.Add("ExtLenCampoOrg", 6)
            Me.dcX818_Filler03.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX818_Filler03.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX818_Filler03.ExtendedProperties.Add("ExtDescrizioneOrg", "FILLER")
            MyBase.Columns.Add(Me.dcX818_Filler03)
            Me.dcX818_Filler01 = New Global.System.Data.DataColumn("X818_Filler01", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX818_Filler01.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX818_Filler01.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX818_Filler01.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX818_Filler01.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX818_Filler01.ExtendedProperties.Add("ExtDescrizioneOrg", "FILLER")
            MyBase.Columns.Add(Me.dcX818_Filler01)
            Me.dcX818_Filler04 = New Global.System.Data.DataColumn("X818_Filler04", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX818_Filler04.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX818_Filler04.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX818_Filler04.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX818_Filler04.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX818_Filler04.ExtendedProperties.Add("ExtDescrizioneOrg", "FILLER")
            MyBase.Columns.Add(Me.dcX818_Filler04)
            Me.dcX818_Filler05 = New Global.System.Data.DataColumn("X818_Filler05", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX818_Filler05.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX818_Filler05.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX818_Filler05.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX818_Filler05.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX818_Filler05.ExtendedProperties.Add("ExtDescrizioneOrg", "FILLER")
            MyBase.Columns.Add(Me.dcX818_Filler05)
            Me.dcX818_Filler06 = New Global.System.Data.DataColumn("X818_Filler06", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX818_Filler06.MaxLength = 6
            Me.dcX818_Filler06.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX818_Filler06.ExtendedProperties.Add("ExtLenCampoOrg", 6)
            Me.dcX818_Filler06.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX818_Filler06.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX818_Filler06.ExtendedProperties.Add("ExtDescrizioneOrg", "FILLER")
            MyBase.Columns.Add(Me.dcX818_Filler06)
            Me.dcX818_IS4DiCuiAdd = New Global.System.Data.DataColumn("X818_IS4DiCuiAdd", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX818_IS4DiCuiAdd.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX818_IS4DiCuiAdd.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX818_IS4DiCuiAdd.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX818_IS4DiCuiAdd.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX818_IS4DiCuiAdd.ExtendedProperties.Add("ExtDescrizioneOrg", "IS4 col.2 Sp.di cui personale ricerca")
            MyBase.Columns.Add(Me.dcX818_IS4DiCuiAdd)
            Me.dcX818_IS4c3 = New Global.System.Data.DataColumn("X818_IS4c3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX818_IS4c3.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX818_IS4c3.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX818_IS4c3.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX818_IS4c3.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX818_IS4c3.ExtendedProperties.Add("ExtDescrizioneOrg", "IS4 col.3 Sp.appr/disab/ricerca deduz.")
            MyBase.Columns.Add(Me.dcX818_IS4c3)
            Me.dcX818_IS5c2 = New Global.System.Data.DataColumn("X818_IS5c2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX818_IS5c2.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX818_IS5c2.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX818_IS5c2.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX818_IS5c2.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX818_IS5c2.ExtendedProperties.Add("ExtDescrizioneOrg", "IS5 col.2 Deduz.1850 euro fino 5 dip.")
            MyBase.Columns.Add(Me.dcX818_IS5c2)
            Me.dcX818_Filler07 = New Global.System.Data.DataColumn("X818_Filler07", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX818_Filler07.MaxLength = 6
            Me.dcX818_Filler07.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX818_Filler07.ExtendedProperties.Add("ExtLenCampoOrg", 6)
            Me.dcX818_Filler07.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX818_Filler07.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX818_Filler07.ExtendedProperties.Add("ExtDescrizioneOrg", "FILLER")
            MyBase.Columns.Add(Me.dcX818_Filler07)
            Me.dcX818_Filler08 = New Global.System.Data.DataColumn("X818_Filler08", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX818_Filler08.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX818_Filler08.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX818_Filler08.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX818_Filler08.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX818_Filler08.ExtendedProperties.Add("ExtDescrizioneOrg", "FILLER")
            MyBase.Columns.Add(Me.dcX818_Filler08)
            Me.dcX818_Filler09 = New Global.System.Data.DataColumn("X818_Filler09", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX818_Filler09.MaxLength = 6
            Me.dcX818_Filler09.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX818_Filler09.ExtendedProperties.Add("ExtLenCampoOrg", 6)
            Me.dcX818_Filler09.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX818_Filler09.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX818_Filler09.ExtendedProperties.Add("ExtDescrizioneOrg", "FILLER")
            MyBase.Columns.Add(Me.dcX818_Filler09)
            Me.dcX818_LavStag = New Global.System.Data.DataColumn("X818_LavStag", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX818_LavStag.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX818_LavStag.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX818_LavStag.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX818_LavStag.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX818_LavStag.ExtendedProperties.Add("ExtDescrizioneOrg", "IS7 col.2 di cui Lav. stagionali")
            MyBase.Columns.Add(Me.dcX818_LavStag)
            Me.dcX818_DedCosRes = New Global.System.Data.DataColumn("X818_DedCosRes", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX818_DedCosRes.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX818_DedCosRes.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX818_DedCosRes.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX818_DedCosRes.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX818_DedCosRes.ExtendedProperties.Add("ExtDescrizioneOrg", "IS7 col.3 Deduz.costo residuo importo")
            MyBase.Columns.Add(Me.dcX818_DedCosRes)
            Me.dcX818_IS9 = New Global.System.Data.DataColumn("X818_IS9", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX818_IS9.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX818_IS9.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX818_IS9.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX818_IS9.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX818_IS9.ExtendedProperties.Add("ExtDescrizioneOrg", "IS9 col.1 Somma ecced.rispetto retrib.")
            MyBase.Columns.Add(Me.dcX818_IS9)
            Me.dcX818_IS11c2 = New Global.System.Data.DataColumn("X818_IS11c2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX818_IS11c2.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX818_IS11c2.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            Me.dcX818_IS11c2.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX818_IS11c2.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX818_IS11c2.ExtendedProperties.Add("ExtDescrizioneOrg", "IS11 col.2 Ammontare retribuz. Italia")
            MyBase.Columns.Add(Me.dcX818_IS11c2)
        End Sub
        
        Public ReadOnly Property X818_DB7502024TCOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX818_DB7502024TCO
            End Get
        End Property
        
        Public ReadOnly Property X818_FLAGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX818_FLAG
            End Get
        End Property
        
        Public ReadOnly Property X818_ChiaveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX818_Chiave
            End Get
        End Property
        
        Public ReadOnly Property X818_CodFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX818_CodFis
            End Get
        End Property
        
        Public ReadOnly Property X818_SubInsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX818_SubIns
            End Get
        End Property
        
        Public ReadOnly Property X818_IniPerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX818_IniPer
            End Get
        End Property
        
        Public ReadOnly Property X818_FinPerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX818_FinPer
            End Get
        End Property
        
        Public ReadOnly Property X818_SimulazioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX818_Simulazione
            End Get
        End Property
        
        Public ReadOnly Property X818_TipoDichColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX818_TipoDich
            End Get
        End Property
        
    End Class
    
End Class
