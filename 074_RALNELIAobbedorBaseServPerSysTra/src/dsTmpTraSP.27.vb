Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTmpTraSP
    Inherits DataSetBase

    Partial Public Class X814ACCRow
        Inherits DataRow

        Public Property X814_TipoDich() As String
            Get
                ' A DBNull cell makes the cast throw InvalidCastException, and that is turned into
                ' "". Any other exception, such as one from reading a deleted row, still reaches
                ' the caller.
                Try
                    Return CType(Me(Me.dtX814ACC.X814_TipoDichColumn), String)
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                ' An empty string is stored as DBNull rather than as a zero-length value. VB
                ' compares Nothing equal to "", so Nothing is stored as DBNull too, and the getter
                ' then returns "".
                If Value = "" Then
                    Me(Me.dtX814ACC.X814_TipoDichColumn) = System.Convert.DBNull
                Else
                    ' Only the first character is kept, so "BX" is stored as "B". Longer input is
                    ' cut without any error.
                    Me(Me.dtX814ACC.X814_TipoDichColumn) = Left(Value, 1)
                End If
            End Set
        End Property
        Public Property X814_TraAcc() As Boolean
            Get
                Try
                    Return CType(Me(Me.dtX814ACC.X814_TraAccColumn), Boolean)
                Catch e As InvalidCastException
                    Return False
                End Try
            End Get
            Set(ByVal Value As Boolean)
                ' False is never stored; it is written as DBNull. A flag cleared this way and one
                ' never set both read back as False and cannot be told apart.
                If Value = False Then
                    Me(Me.dtX814ACC.X814_TraAccColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX814ACC.X814_TraAccColumn) = Value
                End If
            End Set
        End Property
        Public Property X814_TraCre() As Boolean
            Get
                Try
                    Return CType(Me(Me.dtX814ACC.X814_TraCreColumn), Boolean)
                Catch e As InvalidCastException
                    Return False
                End Try
            End Get
            Set(ByVal Value As Boolean)
                ' Same rule as TraAcc: False goes in as DBNull and comes back as False through the
                ' catch.
                If Value = False Then
                    Me(Me.dtX814ACC.X814_TraCreColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX814ACC.X814_TraCreColumn) = Value
                End If
            End Set
        End Property
        ''' <summary>
        ''' Every amount property from here on follows one rule. Zero is written as DBNull, and a
        ''' DBNull cell reads back as 0.
        ''' </summary>
        Public Property X814_IQ_ImpVer_1() As Decimal
            Get
                ' This catch is what makes 0 round-trip. The null written by the setter fails the
                ' cast and is returned as 0.
                Try
                    Return CType(Me(Me.dtX814ACC.X814_IQ_ImpVer_1Column), Decimal)
                Catch e As InvalidCastException
                    Return 0
                End Try
            End Get
            Set(ByVal Value As Decimal)
                ' With zero stored as DBNull, an amount of 0 and an amount never entered look the
                ' same in the table. 150.25 is stored as given; 0 leaves the cell null.
                If Value = 0 Then
                    Me(Me.dtX814ACC.X814_IQ_ImpVer_1Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX814ACC.X814_IQ_ImpVer_1Column) = Value
                End If
            End Set
        End Property
        Public Property X814_IQ_ImpVer_2() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX814ACC.X814_IQ_ImpVer_2Column), Decimal)
                Catch e As InvalidCastException
                    Return 0
                End Try
            End Get
            Set(ByVal Value As Decimal)
                If Value = 0 Then
                    Me(Me.dtX814ACC.X814_IQ_ImpVer_2Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX814ACC.X814_IQ_ImpVer_2Column) = Value
                End If
            End Set
        End Property
        Public Property X814_IR24() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX814ACC.X814_IR24Column), Decimal)
                Catch e As InvalidCastException
                    Return 0
                End Try
            End Get
            Set(ByVal Value As Decimal)
                If Value = 0 Then
                    Me(Me.dtX814ACC.X814_IR24Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX814ACC.X814_IR24Column) = Value
                End If
            End Set
        End Property
        Public Property X814_IQ_RidAcc_1() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX814ACC.X814_IQ_RidAcc_1Column), Decimal)
                Catch e As InvalidCastException
                    Return 0
                End Try
            End Get
            Set(ByVal Value As Decimal)
                If Value = 0 Then
                    Me(Me.dtX814ACC.X814_IQ_RidAcc_1Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX814ACC.X814_IQ_RidAcc_1Column) = Value
                End If
            End Set
        End Property
        Public Property X814_IQ_RidAcc_2() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX814ACC.X814_IQ_RidAcc_2Column), Decimal)
                Catch e As InvalidCastException
                    Return 0
                End Try
            End Get
            Set(ByVal Value As Decimal)
                If Value = 0 Then
                    Me(Me.dtX814ACC.X814_IQ_RidAcc_2Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX814ACC.X814_IQ_RidAcc_2Column) = Value
                End If
            End Set
        End Property
        Public Property X814_IQ_RidAcc_3() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX814ACC.X814_IQ_RidAcc_3Column), Decimal)
                Catch e As InvalidCastException
                    Return 0
                End Try
            End Get
            Set(ByVal Value As Decimal)
                If Value = 0 Then
                    Me(Me.dtX814ACC.X814_IQ_RidAcc_3Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX814ACC.X814_IQ_RidAcc_3Column) = Value
                End If
            End Set
        End Property
        Public Property X814_Q49IAccdovuto() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX814ACC.X814_Q49IAccdovutoColumn), Decimal)
                Catch e As InvalidCastException
                    Return 0
                End Try
            End Get
            Set(ByVal Value As Decimal)
                If Value = 0 Then
                    Me(Me.dtX814ACC.X814_Q49IAccdovutoColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX814ACC.X814_Q49IAccdovutoColumn) = Value
                End If
            End Set
        End Property
        Public Property X814_Q49IIAccdovuto() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX814ACC.X814_Q49IIAccdovutoColumn), Decimal)
                Catch e As InvalidCastException
                    Return 0
                End Try
            End Get
            Set(ByVal Value As Decimal)
                If Value = 0 Then
                    Me(Me.dtX814ACC.X814_Q49IIAccdovutoColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX814ACC.X814_Q49IIAccdovutoColumn) = Value
                End If
            End Set
        End Property
        Public Property X814_Q49EccF24() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX814ACC.X814_Q49EccF24Column), Decimal)
                Catch e As InvalidCastException
                    Return 0
                End Try
            End Get
            Set(ByVal Value As Decimal)
                If Value = 0 Then
                    Me(Me.dtX814ACC.X814_Q49EccF24Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX814ACC.X814_Q49EccF24Column) = Value
                End If
            End Set
        End Property
        Public Property X814_T103c1() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX814ACC.X814_T103c1Column), Decimal)
                Catch e As InvalidCastException
                    Return 0
                End Try
            End Get
            Set(ByVal Value As Decimal)
                If Value = 0 Then
                    Me(Me.dtX814ACC.X814_T103c1Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX814ACC.X814_T103c1Column) = Value
                End If
            End Set
        End Property
        Public Property X814_X51DiCui() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX814ACC.X814_X51DiCuiColumn), Decimal)
                Catch e As InvalidCastException
                    Return 0
                End Try
            End Get
            Set(ByVal Value As Decimal)
                If Value = 0 Then
                    Me(Me.dtX814ACC.X814_X51DiCuiColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX814ACC.X814_X51DiCuiColumn) = Value
                End If
            End Set
        End Property

    End Class
    <System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class X815RDDataTable
        Inherits DataTableBase
        Implements IEnumerable

        Private dcX815_DB7502024TCO As DataColumn
        Private dcX815_FLAG As DataColumn
        Private dcX815_Chiave As DataColumn
        Private dcX815_CodFis As DataColumn
        Private dcX815_SubIns As DataColumn
        Private dcX815_IniPer As DataColumn
        Private dcX815_FinPer As DataColumn
        Private dcX815_Simulazione As DataColumn
        Private dcX815_TipoDich As DataColumn
        Private dcX815_RipCodif As DataColumn
        Private dcX815_DesAtNew As DataColumn
        Private dcX815_CodifNew As DataColumn
        Private dcX815_D10Agri As DataColumn
        Private dcX815_D10Prod As DataColumn
        Private dcX815_D10Forn As DataColumn
        Private dcX815_D10EnergiaRinnov As DataColumn
        Private dcX815_RitAcc As DataColumn
        Private dcX815_D10EnoOleo As DataColumn

        ''' <summary>
        ''' Builds the schema through InitClass, so a table made this way always has all eighteen
        ''' columns with their limits.
        ''' </summary>
        Friend Sub New()
            MyBase.New("X815RD")
            InitClass()
            NomeDatabase = ""
            OrdineAggiornamento = 0
        End Sub


        ''' <summary>
        ''' Only the name is taken from the given table. No columns are created or copied here, so
        ''' the dc fields stay Nothing until InitVars binds them to columns added by other means.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            NomeDatabase = ""
            OrdineAggiornamento = 0
        End Sub
        Friend Sub InitVars()
            ' Lookups are by name. A name not present in Columns yields Nothing, and the matching
            ' ...Column property then returns Nothing as well.
            dcX815_DB7502024TCO = MyBase.Columns("X815_DB7502024TCO")
            dcX815_FLAG = MyBase.Columns("X815_FLAG")
            dcX815_Chiave = MyBase.Columns("X815_Chiave")
            dcX815_CodFis = MyBase.Columns("X815_CodFis")
            dcX815_SubIns = MyBase.Columns("X815_SubIns")
            dcX815_IniPer = MyBase.Columns("X815_IniPer")
            dcX815_FinPer = MyBase.Columns("X815_FinPer")
            dcX815_Simulazione = MyBase.Columns("X815_Simulazione")
            dcX815_TipoDich = MyBase.Columns("X815_TipoDich")
            dcX815_RipCodif = MyBase.Columns("X815_RipCodif")
            dcX815_DesAtNew = MyBase.Columns("X815_DesAtNew")
            dcX815_CodifNew = MyBase.Columns("X815_CodifNew")
            dcX815_D10Agri = MyBase.Columns("X815_D10Agri")
            dcX815_D10Prod = MyBase.Columns("X815_D10Prod")
            dcX815_D10Forn = MyBase.Columns("X815_D10Forn")
            dcX815_D10EnergiaRinnov = MyBase.Columns("X815_D10EnergiaRinnov")
            dcX815_RitAcc = MyBase.Columns("X815_RitAcc")
            dcX815_D10EnoOleo = MyBase.Columns("X815_D10EnoOleo")
        End Sub

        Private Sub InitClass()
            ' The order of Columns.Add fixes each column's ordinal. InitVars finds columns by
            ' name, so only code that reads by index depends on this order.
            dcX815_DB7502024TCO = New DataColumn("X815_DB7502024TCO", GetType(String), Nothing, System.Data.MappingType.Element)
            ' Extended properties are metadata only, and the DataColumn enforces none of them.
            ' This column has no MaxLength, so a string of any length is accepted.
            dcX815_DB7502024TCO.ExtendedProperties.Add("ExtTipoCampoOrg", 0)
            dcX815_DB7502024TCO.ExtendedProperties.Add("ExtLenCampoOrg", 0)
            dcX815_DB7502024TCO.ExtendedProperties.Add("ExtLenDec", 2)
            dcX815_DB7502024TCO.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX815_DB7502024TCO.ExtendedProperties.Add("ExtDescrizioneOrg", "QUADRO RD (Contabilita')")
            MyBase.Columns.Add(dcX815_DB7502024TCO)
            dcX815_FLAG = New DataColumn("X815_FLAG", GetType(String), Nothing, System.Data.MappingType.Element)
            ' MaxLength is enforced by the DataTable. Assigning a longer string throws
            ' ArgumentException instead of truncating, unlike the X814 TipoDich setter, which cuts
            ' to one character.
            dcX815_FLAG.MaxLength = 1
            dcX815_FLAG.ExtendedProperties.Add("ExtTipoCampoOrg", 1)
            dcX815_FLAG.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            dcX815_FLAG.ExtendedProperties.Add("ExtLenDec", 2)
            dcX815_FLAG.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX815_FLAG.ExtendedProperties.Add("ExtDescrizioneOrg", "Identificatore Record")
            MyBase.Columns.Add(dcX815_FLAG)
            dcX815_Chiave = New DataColumn("X815_Chiave", GetType(String), Nothing, System.Data.MappingType.Element)
            ' Two characters at most; a three-character key is rejected when assigned.
            dcX815_Chiave.MaxLength = 2
            dcX815_Chiave.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            dcX815_Chiave.ExtendedProperties.Add("ExtLenCampoOrg", 2)
            dcX815_Chiave.ExtendedProperties.Add("ExtLenDec", 2)
            dcX815_Chiave.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX815_Chiave.ExtendedProperties.Add("ExtDescrizioneOrg", "KEY")
            MyBase.Columns.Add(dcX815_Chiave)
            ' The descriptions mark CodFis, SubIns, IniPer, FinPer, Simulazione and TipoDich as
            ' key fields. No PrimaryKey or unique constraint is set here, so this table does not
            ' reject a duplicate combination of them.
            dcX815_CodFis = New DataColumn("X815_CodFis", GetType(String), Nothing, System.Data.MappingType.Element)
            ' Eleven characters at most; a longer value is rejected when assigned.
            dcX815_CodFis.MaxLength = 11
            dcX815_CodFis.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            dcX815_CodFis.ExtendedProperties.Add("ExtLenCampoOrg", 11)
            dcX815_CodFis.ExtendedProperties.Add("ExtLenDec", 2)
            dcX815_CodFis.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX815_CodFis.ExtendedProperties.Add("ExtDescrizioneOrg", "CODICE FISCALE (CHIAVE)")
            MyBase.Columns.Add(dcX815_CodFis)
            dcX815_SubIns = New DataColumn("X815_SubIns", GetType(String), Nothing, System.Data.MappingType.Element)
            dcX815_SubIns.MaxLength = 1
            dcX815_SubIns.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            dcX815_SubIns.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            dcX815_SubIns.ExtendedProperties.Add("ExtLenDec", 2)
            dcX815_SubIns.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX815_SubIns.ExtendedProperties.Add("ExtDescrizioneOrg", "SUBCODICE INSERIMENTO (CHIAVE)")
            MyBase.Columns.Add(dcX815_SubIns)
            ' The column holds a full Date, time part included. ExtLenCampoOrg 8 is metadata and
            ' limits nothing.
            dcX815_IniPer = New DataColumn("X815_IniPer", GetType(Date), Nothing, System.Data.MappingType.Element)
            dcX815_IniPer.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX815_IniPer.ExtendedProperties.Add("ExtLenCampoOrg", 8)
            dcX815_IniPer.ExtendedProperties.Add("ExtLenDec", 2)
            dcX815_IniPer.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX815_IniPer.ExtendedProperties.Add("ExtDescrizioneOrg", "DATA INIZIO ESERCIZIO (CHIAVE)")
            MyBase.Columns.Add(dcX815_IniPer)
            dcX815_FinPer = New DataColumn("X815_FinPer", GetType(Date), Nothing, System.Data.MappingType.Element)
            dcX815_FinPer.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX815_FinPer.ExtendedProperties.Add("ExtLenCampoOrg", 8)
            dcX815_FinPer.ExtendedProperties.Add("ExtLenDec", 2)
            dcX815_FinPer.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX815_FinPer.ExtendedProperties.Add("ExtDescrizioneOrg", "DATA FINE ESERCIZIO (CHIAVE)")
            MyBase.Columns.Add(dcX815_FinPer)
            dcX815_Simulazione = New DataColumn("X815_Simulazione", GetType(Boolean), Nothing, System.Data.MappingType.Element)
            ' With DefaultValue False, a new row starts with False here instead of DBNull, so
            ' readers of this column do not meet a null unless one is assigned.
            dcX815_Simulazione.DefaultValue = False
            dcX815_Simulazione.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            dcX815_Simulazione.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            dcX815_Simulazione.ExtendedProperties.Add("ExtLenDec", 2)
            dcX815_Simulazione.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX815_Simulazione.ExtendedProperties.Add("ExtDescrizioneOrg", "BARRARE CON X SE SIMULAZIONE (CHIAVE)")
            MyBase.Columns.Add(dcX815_Simulazione)
            dcX815_TipoDich = New DataColumn("X815_TipoDich", GetType(String), Nothing, System.Data.MappingType.Element)
            ' One character, matching ExtLenCampoOrg 1. A longer declaration type is rejected
            ' here, not shortened.
            dcX815_TipoDich.MaxLength = 1
            dcX815_TipoDich.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX815_TipoDich.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            dcX815_TipoDich.ExtendedProperties.Add("ExtLenDec", 2)
            dcX815_TipoDich.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX815_TipoDich.ExtendedProperties.Add("ExtDescrizioneOrg", "TIPO DICHIARAZIONE (CHIAVE)")
            MyBase.Columns.Add(dcX815_TipoDich)
            dcX815_RipCodif = New DataColumn("X815_RipCodif", GetType(Boolean), Nothing, System.Data.MappingType.Element)
            ' Defaults to False like Simulazione, so a fresh row reads False without a null check.
            dcX815_RipCodif.DefaultValue = False
            dcX815_RipCodif.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            dcX815_RipCodif.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            dcX815_RipCodif.ExtendedProperties.Add("ExtLenDec", 2)
            dcX815_RipCodif.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX815_RipCodif.ExtendedProperties.Add("ExtDescrizioneOrg", "Barrare con X per rip. Descrizione")
            MyBase.Columns.Add(dcX815_RipCodif)
            dcX815_DesAtNew = New DataColumn("X815_DesAtNew", GetType(String), Nothing, System.Data.MappingType.Element)
            ' Forty-six characters at most; a longer description throws on assignment rather than
            ' being cut.
            dcX815_DesAtNew.MaxLength = 46
            dcX815_DesAtNew.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            dcX815_DesAtNew.ExtendedProperties.Add("ExtLenCampoOrg", 46)
            dcX815_DesAtNew.ExtendedProperties.Add("ExtLenDec", 2)
            dcX815_DesAtNew.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX815_DesAtNew.ExtendedProperties.Add("ExtDescrizioneOrg", "RD1  Descrizione attivita'")
            MyBase.Columns.Add(dcX815_DesAtNew)
            dcX815_CodifNew = New DataColumn("X815_CodifNew", GetType(String), Nothing, System.Data.MappingType.Element)
            ' Six characters at most for the activity code.
            dcX815_CodifNew.MaxLength = 6
            dcX815_CodifNew.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            dcX815_CodifNew.ExtendedProperties.Add("ExtLenCampoOrg", 6)
            dcX815_CodifNew.ExtendedProperties.Add("ExtLenDec", 2)
            dcX815_CodifNew.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX815_CodifNew.ExtendedProperties.Add("ExtDescrizioneOrg", "RD1  Codice attivita'")
            MyBase.Columns.Add(dcX815_CodifNew)
            ' Decimal columns enforce no precision. ExtLenCampoOrg 10 and ExtLenDec 2 are metadata
            ' only, so 1234.567 is kept with three decimals unless the caller rounds first.
            dcX815_D10Agri = New DataColumn("X815_D10Agri", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            dcX815_D10Agri.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX815_D10Agri.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            dcX815_D10Agri.ExtendedProperties.Add("ExtLenDec", 2)
            dcX815_D10Agri.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX815_D10Agri.ExtendedProperties.Add("ExtDescrizioneOrg", "RD10 Agriturismo")
            MyBase.Columns.Add(dcX815_D10Agri)
            dcX815_D10Prod = New DataColumn("X815_D10Prod", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            dcX815_D10Prod.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX815_D10Prod.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            dcX815_D10Prod.ExtendedProperties.Add("ExtLenDec", 2)
            dcX815_D10Prod.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX815_D10Prod.ExtendedProperties.Add("ExtDescrizioneOrg", "RD10 Produzione di beni")
            MyBase.Columns.Add(dcX815_D10Prod)
            dcX815_D10Forn = New DataColumn("X815_D10Forn", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            dcX815_D10Forn.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX815_D10Forn.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            dcX815_D10Forn.ExtendedProperties.Add("ExtLenDec", 2)
            dcX815_D10Forn.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX815_D10Forn.ExtendedProperties.Add("ExtDescrizioneOrg", "RD10 Fornitura di servizi")
            MyBase.Columns.Add(dcX815_D10Forn)
            dcX815_D10EnergiaRinnov = New DataColumn("X815_D10EnergiaRinnov", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            dcX815_D10EnergiaRinnov.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX815_D10EnergiaRinnov.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            dcX815_D10EnergiaRinnov.ExtendedProperties.Add("ExtLenDec", 2)
            dcX815_D10EnergiaRinnov.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX815_D10EnergiaRinnov.ExtendedProperties.Add("ExtDescrizioneOrg", "RD10 Energia da fonti rinnovabili")
            MyBase.Columns.Add(dcX815_D10EnergiaRinnov)
            dcX815_RitAcc = New DataColumn("X815_RitAcc", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            dcX815_RitAcc.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX815_RitAcc.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            dcX815_RitAcc.ExtendedProperties.Add("ExtLenDec", 2)
            dcX815_RitAcc.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX815_RitAcc.ExtendedProperties.Add("ExtDescrizioneOrg", "Ritenute d'acconto")
            MyBase.Columns.Add(dcX815_RitAcc)
            dcX815_D10EnoOleo = New DataColumn("X815_D10EnoOleo", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            dcX815_D10EnoOleo.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX815_D10EnoOleo.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            dcX815_D10EnoOleo.ExtendedProperties.Add("ExtLenDec", 2)
            dcX815_D10EnoOleo.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX815_D10EnoOleo.ExtendedProperties.Add("ExtDescrizioneOrg", "RD10 Enoturismo")
            MyBase.Columns.Add(dcX815_D10EnoOleo)
        End Sub

        ''' <summary>
        ''' Returns the field set by InitClass or InitVars. It is Nothing if neither has run or the
        ''' name was not found.
        ''' </summary>
        Public ReadOnly Property X815_DB7502024TCOColumn() As DataColumn
            Get
                Return dcX815_DB7502024TCO
            End Get
        End Property

        Public ReadOnly Property X815_FLAGColumn() As DataColumn
            Get
                Return dcX815_FLAG
            End Get
        End Property

        Public ReadOnly Property X815_ChiaveColumn() As DataColumn
            Get
                Return dcX815_Chiave
            End Get
        End Property

        Public ReadOnly Property X815_CodFisColumn() As DataColumn
            Get
                Return dcX815_CodFis
            End Get
        End Property

        Public ReadOnly Property X815_SubInsColumn() As DataColumn
            Get
                Return dcX815_SubIns
            End Get
        End Property

        Public ReadOnly Property X815_IniPerColumn() As DataColumn
            Get
                Return dcX815_IniPer
            End Get
        End Property

        Public ReadOnly Property X815_FinPerColumn() As DataColumn
            Get
                Return dcX815_FinPer
            End Get
        End Property

        Public ReadOnly Property X815_SimulazioneColumn() As DataColumn
            Get
                Return dcX815_Simulazione
            End Get
        End Property

        Public ReadOnly Property X815_TipoDichColumn() As DataColumn
            Get
                Return dcX815_TipoDich
            End Get
        End Property

        Public ReadOnly Property X815_RipCodifColumn() As DataColumn
            Get
                Return dcX815_RipCodif
            End Get
        End Property

        Public ReadOnly Property X815_DesAtNewColumn() As DataColumn
            Get
                Return dcX815_DesAtNew
            End Get
        End Property

        Public ReadOnly Property X815_CodifNewColumn() As DataColumn
            Get
                Return dcX815_CodifNew
            End Get
        End Property

    End Class
End Class
