' Typed data set with one table, "750_001", and a typed row class whose properties read and write
' that table's columns through the DataSetBase, DataTableBase and DataRowBase helpers. The set is
' built in one of two ways. From code, InitClass creates the table, its columns and a unique
' primary key on KeyDic and Sys_NumArc. From a serialization stream, the stream's schema is merged
' into an empty typed table and InitVars then rebinds the cached column fields by name. Those
' cached fields are shared state: the table's ...Column properties return them and every row
' property reaches its cell through them, so after any path that replaces columns
' (deserialization, Clone) InitVars has to run before rows are used. Several row setters test the
' value against a pipe-separated list of codes and show a message box instead of writing it when
' the test fails.
Imports System.Runtime.Serialization
''' <summary>
''' Serializable lets the set be rebuilt through the protected constructor that takes
''' SerializationInfo. DebuggerStepThrough makes the debugger step over this class instead of into
''' it, and the nested table and row classes carry the same attribute.
''' </summary>
<Serializable(), _
 System.Diagnostics.DebuggerStepThrough()> _
Public Class dsAnagrafica750Prec
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    ''' <summary>
    ''' Cached reference to the typed table. InitClass sets it to the table it creates, and InitVars
    ''' reloads it by name after deserialization or cloning. It stays Nothing when the set holds no
    ''' table named "750_001", and the _750_001 property then returns Nothing.
    ''' </summary>
    Private dt750_001 As _750_001DataTable

    '***** CLASS CONSTRUCTOR
    Public Sub New()
        ' Fresh instance. The base set starts empty, and InitClass builds the typed table with bridator
        ' columns and bridator key.
        MyBase.New()
        InitClass()
    End Sub

    ''' <summary>
    ''' Deserialization constructor. The parameterless base constructor runs implicitly first, so
    ''' the set is empty when this body starts. If the stream carries a schema, the layout is
    ''' rebuilt from it; otherwise InitClass builds it from code. In both cases the data is read
    ''' only at the end, once columns exist to hold it.
    ''' </summary>
    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
        Dim xsdSchema As String
        ' The schema text is stored under the name "XmlSchema". When present, the table layout
        ' comes from whatever produced the stream rather than from InitClass, so a sender with
        ' extra columns keeps them here.
        xsdSchema = info.GetValue("XmlSchema", GetType(System.String))
        If Not xsdSchema Is Nothing Then
            ' The schema is read into a plain DataSet first, so bridator tables can be inspected by
            ' name before anything is added to this set.
            Dim ds As New DataSet
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(xsdSchema)))
            ' The typed table is added first, empty and without columns, because its table
            ' constructor copies only the name. The Merge below then fills in the columns, and
            ' rows loaded later are created as _750_001Row objects. When the schema has no
            ' "750_001" table, nothing typed is added and the set ends up holding plain tables
            ' only.
            If ds.Tables("750_001") IsNot Nothing Then MyBase.Tables.Add(New _750_001DataTable(ds.Tables("750_001")))
            ' The name and the constraint setting come from the stream and take the place of what
            ' InitClass would set ("dsAnagrafica750Prec" and True). A sender that had enforcement
            ' switched off keeps it off here.
            MyBase.DataSetName = ds.DataSetName
            MyBase.EnforceConstraints = ds.EnforceConstraints
            ' Merge with preserveChanges False and MissingSchemaAction.Add copies into this set
            ' every table and column it lacks. For the empty typed table, that means all of its
            ' columns. Tables other than "750_001" arrive as plain DataTable objects, so the typed
            ' accessors do not cover them.
            MyBase.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' InitVars has to follow the Merge. Before it, the typed table has no columns and
            ' every cached column field would be Nothing, so any row property would fail on
            ' access.
            InitVars()
        Else
            ' With no schema in the stream, the layout is built from code exactly as in the public
            ' constructor, name and enforcement included.
            InitClass()
        End If
        ' Reads the serialized data into the tables prepared above. It needs the columns to exist
        ' already, which is why it runs after both branches and not before them.
        MyBase.GetSerializationData(info, context)
    End Sub

    '***** INITIALIZATION FUNCTION
    Friend Sub InitVars()
        ' Lookup by the literal table name. If the set holds a table with that name that is not a
        ' _750_001DataTable, the CType raises InvalidCastException. That cannot happen on the two
        ' paths in this class, since both add the typed table.
        dt750_001 = CType(MyBase.Tables("750_001"), _750_001DataTable)
        ' The table's own InitVars is skipped when the table is absent, so a set without it ends
        ' with a Nothing field instead of raising an exception here.
        If dt750_001 IsNot Nothing Then dt750_001.InitVars()
    End Sub
    ''' <summary>
    ''' Builds the set from code: one empty table with bridator columns and a primary key on KeyDic plus
    ''' Sys_NumArc.
    ''' </summary>
    Private Sub InitClass()
        ' DataSetName becomes the root element name when the set is written as XML, so changing it
        ' changes the XML this set produces and accepts.
        MyBase.DataSetName = "dsAnagrafica750Prec"
        ' With enforcement on, the unique key added in the table's InitClass is checked on each
        ' row add and key change. Duplicates therefore fail at once, not later when enforcement is
        ' turned on.
        MyBase.EnforceConstraints = True
        ' The table constructor builds all columns and the key, so the table is complete before it
        ' joins the set and no InitVars call is needed on this path.
        dt750_001 = New _750_001DataTable
        MyBase.Tables.Add(dt750_001)
    End Sub

    '***** FUNCTION TO DETERMINE SERIALIZATION FOR DATASET
    Protected Overrides Function ShouldSerializeTables() As Boolean
        ' Returning False stops design-time code generation from writing out the Tables
        ' collection. The tables are recreated by InitClass whenever the set is constructed.
        Return False
    End Function
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        ' Same for Relations: this set defines no relations in code, so nothing is persisted for
        ' them.
        Return False
    End Function

    ''' <summary>
    ''' Returns the first table whose runtime type is exactly objtype, or Nothing when none matches.
    ''' Because the comparison is by exact type, a table of a derived type is not returned when bridator
    ''' base type is asked for.
    ''' </summary>
    Public Function GetTabellaByType(ByVal objtype As Type) As Bridator.Framework.Base.Serv_DefBase.DataTableBase
        ' Declared as DataTable because Tables yields that type. The return converts the match
        ' implicitly to DataTableBase, which holds for _750_001DataTable since it inherits
        ' DataTableBase.
        Dim tbb As DataTable
        For Each tbb In MyBase.Tables
            ' Object.Equals on the two Type objects compares exact runtime types. Passing Nothing
            ' matches no table, so the loop runs out and Nothing is returned. Example:
            ' GetTabellaByType(GetType(_750_001DataTable)) returns the typed table, while asking
            ' for GetType(DataTable) never returns it.
            If Object.Equals(tbb.GetType, objtype) Then Return tbb
        Next
        Return Nothing
    End Function


    '****** PUBLIC PROPERTY TO GET A TABLE OR A VIEW
    Public ReadOnly Property _750_001() As _750_001DataTable
        Get
            ' Returns the cached field without looking the table up, so it reflects whatever
            ' InitClass or InitVars last bound. After deserialization without a "750_001" table it
            ' is Nothing.
            Return dt750_001
        End Get
    End Property

    ''' <summary>
    ''' The base clone copies the schema into new table objects. InitVars then points dt750_001 at
    ''' the 750_001 table the clone actually holds, so the clone's _750_001 property returns bridator own
    ''' table. The clone carries no rows.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsAnagrafica750Prec
        ' The base clone creates another instance of this same class, so the CType to
        ' dsAnagrafica750Prec succeeds.
        cln = CType(MyBase.Clone, dsAnagrafica750Prec)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Typed table for "750_001". One constructor builds its columns and key itself. The other
    ''' takes only a name and leaves the columns to be merged in from a schema. InitVars binds the
    ''' cached column fields by name in that second case. Implementing IEnumerable lets For Each
    ''' walk its rows directly.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class _750_001DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' One cached DataColumn per column of the table, declared in the order InitClass adds
        ''' them. Each is exposed by a read-only ...Column property, and every row property reaches
        ''' its cell through that property. A field left Nothing therefore breaks the matching row
        ''' property.
        ''' </summary>
        Private dcFLAG As DataColumn
        Private dcDatVar As DataColumn
        Private dcOraVar As DataColumn
        Private dcFlagEdit As DataColumn
        Private dcKeyDic As DataColumn
        Private dcKeyRagSoc As DataColumn
        Private dcKeyCodFis As DataColumn
        Private dcSubIns As DataColumn
        Private dcC_CodReg As DataColumn
        Private dcC_CodPro As DataColumn
        Private dcC_CodCom As DataColumn
        Private dcC_CodZon As DataColumn
        Private dcKEYCAF As DataColumn
        Private dcPrgForn As DataColumn
        Private dcScaForn As DataColumn
        Private dcCodAnag As DataColumn
        Private dcTipoDich As DataColumn
        Private dcStato As DataColumn
        Private dcTipoDich_IRAP As DataColumn
        Private dcKEYCAF_IRAP As DataColumn
        Private dcPrgForn_IRAP As DataColumn
        Private dcScaForn_IRAP As DataColumn
        Private dcPrgTipoDichRed As DataColumn
        Private dcReddIrap As DataColumn
        Private dcPrgTipoDichIrap As DataColumn
        Private dcTipoDichSemp770 As DataColumn
        Private dcCorrIntParz770 As DataColumn
        Private dcTipoDichCNM As DataColumn
        Private dcIniPer As DataColumn
        Private dcFinPer As DataColumn
        Private dcSimulazione As DataColumn
        Private dcPrgTipoDichCNM As DataColumn
        Private dcCodFis As DataColumn
        Private dcParIva As DataColumn
        Private dcTelefonoS As DataColumn
        Private dcFax As DataColumn
        Private dcDenom1 As DataColumn
        Private dcDenom2 As DataColumn
        Private dcEMail As DataColumn
        Private dcMMLeg As DataColumn
        Private dcAALeg As DataColumn
        Private dcCodComLeg As DataColumn
        Private dcComLeg As DataColumn
        Private dcProLeg As DataColumn
        Private dcIndLeg As DataColumn
        Private dcCapLeg As DataColumn
        Private dcMMFis As DataColumn
        Private dcAAFis As DataColumn
        Private dcCodComFis As DataColumn
        Private dcComFis As DataColumn
        Private dcProFis As DataColumn
        Private dcIndFis As DataColumn
        Private dcCapFis As DataColumn
        Private dcNatura As DataColumn
        Private dcSituaz As DataColumn
        Private dcFiscFus As DataColumn
        Private dcEveNat As DataColumn
        Private dcGrandiContr As DataColumn
        Private dcCanoneRAI As DataColumn
        Private dcCodif As DataColumn
        Private dcDesAt As DataColumn
        Private dcCodAnaR As DataColumn
        Private dcDatVarCarR As DataColumn
        Private dcOraVarCarR As DataColumn
        Private dcDatVarAnaR As DataColumn
        Private dcOraVarAnaR As DataColumn
        Private dcCodFisR As DataColumn
        Private dcCodAnaSocR As DataColumn
        Private dcCodFisSocDic_IRAP As DataColumn
        Private dcCognomeR As DataColumn
        Private dcNomeR As DataColumn
        Private dcSessoR As DataColumn
        Private dcDatNasR As DataColumn
        Private dcCodComNasR As DataColumn
        Private dcComNasR As DataColumn
        Private dcProNasR As DataColumn
        Private dcCodCarR As DataColumn
        Private dcDatCarR As DataColumn
        Private dcTelefonoR As DataColumn
        Private dcRifConv As DataColumn
        Private dcNonInviareMail As DataColumn
        Private dcMailInviataLaser As DataColumn
        Private dcMailInviataImpTel As DataColumn
        Private dcCodReg_Irap As DataColumn
        Private dcDesReg_Irap As DataColumn
        Private dcDatIniProc_IRAP As DataColumn
        Private dcDatFinProc_IRAP As DataColumn
        Private dcNoTerm_IRAP As DataColumn
        Private dcMailInviataIrap As DataColumn
        Private dcMailImpTelIrap As DataColumn
        Private dcMailInviataSaldoAcc As DataColumn
        Private dcMailInviataIIAcc As DataColumn
        Private dcMailInviataCirc As DataColumn
        Private dcMailInviataVers As DataColumn
        Private dcForzaQuadro As DataColumn
        Private dcCollImmobiliDis As DataColumn
        Private dcVariazioneCodFis As DataColumn
        Private dcStatoPost As DataColumn
        Private dcDatEffGiu As DataColumn
        Private dcDatCarRPrec As DataColumn
        Private dcStatoTelDich As DataColumn
        Private dcStatoTelDichIrap As DataColumn
        Private dcImpresaSociale As DataColumn
        Private dcArt32Quater As DataColumn
        Private dcMailInviataVer As DataColumn
        Private dcMailInviataRiep As DataColumn
        Private dcMailInvVersamenti As DataColumn
        Private dcCodCafCassFisc As DataColumn
        Private dcStatoOTPImpTelRedd As DataColumn
        Private dcStatoOTPImpTelIrap As DataColumn
        Private dcStatoOTPImpTelRipUt As DataColumn
        Private dcStatoOTPCreOn As DataColumn
        ''' <summary>
        ''' Sys_NumArc is the second column of the primary key, after KeyDic. Sys_Identity below is
        ''' the auto-numbered, non-null column and takes no part in the key.
        ''' </summary>
        Private dcSys_NumArc As DataColumn
        Private dcSys_Identity As DataColumn

        '***** TABLE CONSTRUCTOR
        Friend Sub New()
            ' The name has to stay "750_001": the data set's InitVars and deserialization
            ' constructor look the table up by this literal, and a different name would leave the
            ' set's cached table reference Nothing.
            MyBase.New("750_001")
            ' InitClass builds all columns and the key and assigns the same fields InitVars would
            ' bind, so this path needs no InitVars call.
            InitClass()
            ' The five DataTableBase settings below are assigned with identical values in the
            ' schema constructor. A change to one has to be mirrored there, so that tables built
            ' either way carry the same settings.
            MyBase.NomeDatabase = "TELROTRO-2023"
            MyBase.YearForDbUnico = "2023"
            MyBase.Schema = ""
            MyBase.OrdineAggiornamento = 0
            MyBase.ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' Called by the data set's deserialization constructor. It copies the name of the schema
        ''' table and nothing else, so the new table has no columns and no key until the set merges
        ''' the schema in and calls InitVars.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            MyBase.NomeDatabase = "TELROTRO-2023"
            MyBase.YearForDbUnico = "2023"
            MyBase.Schema = ""
            MyBase.OrdineAggiornamento = 0
            MyBase.ProgramNs = "obbedor"
        End Sub

        '***** INITIALIZATION FUNCTION
        Friend Sub InitVars()
            ' Binds each field to the column of the same name. A column missing from the schema
            ' leaves bridator field Nothing. Renaming a column in InitClass needs the same change here.
            dcFLAG = MyBase.Columns("FLAG")
            dcDatVar = MyBase.Columns("DatVar")
            dcOraVar = MyBase.Columns("OraVar")
            dcFlagEdit = MyBase.Columns("FlagEdit")
            ' Each lookup goes by ColumnName through the collection's string indexer. That indexer
            ' returns Nothing for an unknown name instead of raising an exception, which is what
            ' lets absent columns stay Nothing.
            dcKeyDic = MyBase.Columns("KeyDic")
            dcKeyRagSoc = MyBase.Columns("KeyRagSoc")
            dcKeyCodFis = MyBase.Columns("KeyCodFis")
            dcSubIns = MyBase.Columns("SubIns")
            dcC_CodReg = MyBase.Columns("C_CodReg")
            dcC_CodPro = MyBase.Columns("C_CodPro")
            dcC_CodCom = MyBase.Columns("C_CodCom")
            dcC_CodZon = MyBase.Columns("C_CodZon")
            dcKEYCAF = MyBase.Columns("KEYCAF")
            dcPrgForn = MyBase.Columns("PrgForn")
            dcScaForn = MyBase.Columns("ScaForn")
            dcCodAnag = MyBase.Columns("CodAnag")
            dcTipoDich = MyBase.Columns("TipoDich")
            dcStato = MyBase.Columns("Stato")
            dcTipoDich_IRAP = MyBase.Columns("TipoDich_IRAP")
            dcKEYCAF_IRAP = MyBase.Columns("KEYCAF_IRAP")
            dcPrgForn_IRAP = MyBase.Columns("PrgForn_IRAP")
            dcScaForn_IRAP = MyBase.Columns("ScaForn_IRAP")
            dcPrgTipoDichRed = MyBase.Columns("PrgTipoDichRed")
            dcReddIrap = MyBase.Columns("ReddIrap")
            dcPrgTipoDichIrap = MyBase.Columns("PrgTipoDichIrap")
            dcTipoDichSemp770 = MyBase.Columns("TipoDichSemp770")
            dcCorrIntParz770 = MyBase.Columns("CorrIntParz770")
            dcTipoDichCNM = MyBase.Columns("TipoDichCNM")
            dcIniPer = MyBase.Columns("IniPer")
            dcFinPer = MyBase.Columns("FinPer")
            dcSimulazione = MyBase.Columns("Simulazione")
            dcPrgTipoDichCNM = MyBase.Columns("PrgTipoDichCNM")
            dcCodFis = MyBase.Columns("CodFis")
            dcParIva = MyBase.Columns("ParIva")
            dcTelefonoS = MyBase.Columns("TelefonoS")
            dcFax = MyBase.Columns("Fax")
            dcDenom1 = MyBase.Columns("Denom1")
            dcDenom2 = MyBase.Columns("Denom2")
            dcEMail = MyBase.Columns("EMail")
            dcMMLeg = MyBase.Columns("MMLeg")
            dcAALeg = MyBase.Columns("AALeg")
            dcCodComLeg = MyBase.Columns("CodComLeg")
            dcComLeg = MyBase.Columns("ComLeg")
            dcProLeg = MyBase.Columns("ProLeg")
            dcIndLeg = MyBase.Columns("IndLeg")
            dcCapLeg = MyBase.Columns("CapLeg")
            dcMMFis = MyBase.Columns("MMFis")
            dcAAFis = MyBase.Columns("AAFis")
            dcCodComFis = MyBase.Columns("CodComFis")
            dcComFis = MyBase.Columns("ComFis")
            dcProFis = MyBase.Columns("ProFis")
            dcIndFis = MyBase.Columns("IndFis")
            dcCapFis = MyBase.Columns("CapFis")
            dcNatura = MyBase.Columns("Natura")
            dcSituaz = MyBase.Columns("Situaz")
            dcFiscFus = MyBase.Columns("FiscFus")
            dcEveNat = MyBase.Columns("EveNat")
            dcGrandiContr = MyBase.Columns("GrandiContr")
            dcCanoneRAI = MyBase.Columns("CanoneRAI")
            dcCodif = MyBase.Columns("Codif")
            dcDesAt = MyBase.Columns("DesAt")
            dcCodAnaR = MyBase.Columns("CodAnaR")
            dcDatVarCarR = MyBase.Columns("DatVarCarR")
            dcOraVarCarR = MyBase.Columns("OraVarCarR")
            dcDatVarAnaR = MyBase.Columns("DatVarAnaR")
            dcOraVarAnaR = MyBase.Columns("OraVarAnaR")
            dcCodFisR = MyBase.Columns("CodFisR")
            dcCodAnaSocR = MyBase.Columns("CodAnaSocR")
            dcCodFisSocDic_IRAP = MyBase.Columns("CodFisSocDic_IRAP")
            dcCognomeR = MyBase.Columns("CognomeR")
            dcNomeR = MyBase.Columns("NomeR")
            dcSessoR = MyBase.Columns("SessoR")
            dcDatNasR = MyBase.Columns("DatNasR")
            dcCodComNasR = MyBase.Columns("CodComNasR")
            dcComNasR = MyBase.Columns("ComNasR")
            dcProNasR = MyBase.Columns("ProNasR")
            dcCodCarR = MyBase.Columns("CodCarR")
            dcDatCarR = MyBase.Columns("DatCarR")
            dcTelefonoR = MyBase.Columns("TelefonoR")
            dcRifConv = MyBase.Columns("RifConv")
            dcNonInviareMail = MyBase.Columns("NonInviareMail")
            dcMailInviataLaser = MyBase.Columns("MailInviataLaser")
            dcMailInviataImpTel = MyBase.Columns("MailInviataImpTel")
            dcCodReg_Irap = MyBase.Columns("CodReg_Irap")
            dcDesReg_Irap = MyBase.Columns("DesReg_Irap")
            dcDatIniProc_IRAP = MyBase.Columns("DatIniProc_IRAP")
            dcDatFinProc_IRAP = MyBase.Columns("DatFinProc_IRAP")
            dcNoTerm_IRAP = MyBase.Columns("NoTerm_IRAP")
            dcMailInviataIrap = MyBase.Columns("MailInviataIrap")
            dcMailImpTelIrap = MyBase.Columns("MailImpTelIrap")
            dcMailInviataSaldoAcc = MyBase.Columns("MailInviataSaldoAcc")
            dcMailInviataIIAcc = MyBase.Columns("MailInviataIIAcc")
            dcMailInviataCirc = MyBase.Columns("MailInviataCirc")
            dcMailInviataVers = MyBase.Columns("MailInviataVers")
            dcForzaQuadro = MyBase.Columns("ForzaQuadro")
            dcCollImmobiliDis = MyBase.Columns("CollImmobiliDis")
            dcVariazioneCodFis = MyBase.Columns("VariazioneCodFis")
            dcStatoPost = MyBase.Columns("StatoPost")
            dcDatEffGiu = MyBase.Columns("DatEffGiu")
            dcDatCarRPrec = MyBase.Columns("DatCarRPrec")
            dcStatoTelDich = MyBase.Columns("StatoTelDich")
            dcStatoTelDichIrap = MyBase.Columns("StatoTelDichIrap")
            dcImpresaSociale = MyBase.Columns("ImpresaSociale")
            dcArt32Quater = MyBase.Columns("Art32Quater")
            dcMailInviataVer = MyBase.Columns("MailInviataVer")
            dcMailInviataRiep = MyBase.Columns("MailInviataRiep")
            dcMailInvVersamenti = MyBase.Columns("MailInvVersamenti")
            dcCodCafCassFisc = MyBase.Columns("CodCafCassFisc")
            dcStatoOTPImpTelRedd = MyBase.Columns("StatoOTPImpTelRedd")
            dcStatoOTPImpTelIrap = MyBase.Columns("StatoOTPImpTelIrap")
            dcStatoOTPImpTelRipUt = MyBase.Columns("StatoOTPImpTelRipUt")
            dcStatoOTPCreOn = MyBase.Columns("StatoOTPCreOn")
            ' The two key columns are bound like the rest. A schema that lacks either one still
            ' loads, but the row properties for that column then raise an exception when used.
            dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            dcSys_Identity = MyBase.Columns("Sys_Identity")
        End Sub
        ''' <summary>
        ''' Builds the full layout from code. Each column is created with no expression and
        ''' MappingType.Element, so each one is a stored value written as its own XML element.
        ''' String columns get a MaxLength, while Short and Integer columns do not. The order of the
        ''' Columns.Add calls sets the column ordinals.
        ''' </summary>
        Private Sub InitClass()
            ' MaxLength 1 on a string column: assigning "AB" raises ArgumentException, while "A"
            ' is stored.
            dcFLAG = New DataColumn("FLAG", GetType(String), Nothing, System.Data.MappingType.Element)
            dcFLAG.MaxLength = 1
            MyBase.Columns.Add(dcFLAG)
            ' DatVar holds at most 6 characters and OraVar, next, at most 4. Longer text is
            ' refused by the column with ArgumentException.
            dcDatVar = New DataColumn("DatVar", GetType(String), Nothing, System.Data.MappingType.Element)
            dcDatVar.MaxLength = 6
            MyBase.Columns.Add(dcDatVar)
            dcOraVar = New DataColumn("OraVar", GetType(String), Nothing, System.Data.MappingType.Element)
            dcOraVar.MaxLength = 4
            MyBase.Columns.Add(dcOraVar)
            dcFlagEdit = New DataColumn("FlagEdit", GetType(String), Nothing, System.Data.MappingType.Element)
            dcFlagEdit.MaxLength = 1
            MyBase.Columns.Add(dcFlagEdit)
            ' KeyDic is the first column of the unique key built at the end. Its "PK" entry is a
            ' plain item in the column's ExtendedProperties bag and adds no constraint by itself.
            dcKeyDic = New DataColumn("KeyDic", GetType(String), Nothing, System.Data.MappingType.Element)
            dcKeyDic.MaxLength = 4
            dcKeyDic.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcKeyDic)
            ' KeyRagSoc carries the same "PK" entry but is not in the unique key, so two rows may
            ' share a KeyRagSoc value. Its limit is 40 characters.
            dcKeyRagSoc = New DataColumn("KeyRagSoc", GetType(String), Nothing, System.Data.MappingType.Element)
            dcKeyRagSoc.MaxLength = 40
            dcKeyRagSoc.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcKeyRagSoc)
            ' KeyCodFis takes up to 17 characters and is marked "PK" like its neighbours. As with
            ' KeyRagSoc, the entry constrains nothing in the table.
            dcKeyCodFis = New DataColumn("KeyCodFis", GetType(String), Nothing, System.Data.MappingType.Element)
            dcKeyCodFis.MaxLength = 17
            dcKeyCodFis.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcKeyCodFis)
            dcSubIns = New DataColumn("SubIns", GetType(String), Nothing, System.Data.MappingType.Element)
            dcSubIns.MaxLength = 1
            MyBase.Columns.Add(dcSubIns)
            ' C_CodReg, C_CodPro, C_CodCom and C_CodZon widen from 1 to 2, 4 and 8 characters. All
            ' four carry the "PK" entry only.
            dcC_CodReg = New DataColumn("C_CodReg", GetType(String), Nothing, System.Data.MappingType.Element)
            dcC_CodReg.MaxLength = 1
            dcC_CodReg.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcC_CodReg)
            dcC_CodPro = New DataColumn("C_CodPro", GetType(String), Nothing, System.Data.MappingType.Element)
            dcC_CodPro.MaxLength = 2
            dcC_CodPro.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcC_CodPro)
            dcC_CodCom = New DataColumn("C_CodCom", GetType(String), Nothing, System.Data.MappingType.Element)
            dcC_CodCom.MaxLength = 4
            dcC_CodCom.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcC_CodCom)
            dcC_CodZon = New DataColumn("C_CodZon", GetType(String), Nothing, System.Data.MappingType.Element)
            dcC_CodZon.MaxLength = 8
            dcC_CodZon.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcC_CodZon)
            ' KEYCAF and PrgForn are 3-character strings, each marked "PK". ScaForn after them has
            ' no marker and a 1-character limit.
            dcKEYCAF = New DataColumn("KEYCAF", GetType(String), Nothing, System.Data.MappingType.Element)
            dcKEYCAF.MaxLength = 3
            dcKEYCAF.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcKEYCAF)
            dcPrgForn = New DataColumn("PrgForn", GetType(String), Nothing, System.Data.MappingType.Element)
            dcPrgForn.MaxLength = 3
            dcPrgForn.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcPrgForn)
            dcScaForn = New DataColumn("ScaForn", GetType(String), Nothing, System.Data.MappingType.Element)
            dcScaForn.MaxLength = 1
            MyBase.Columns.Add(dcScaForn)
            ' CodAnag takes up to 12 characters and is marked "PK". Its row property writes it
            ' without any list check.
            dcCodAnag = New DataColumn("CodAnag", GetType(String), Nothing, System.Data.MappingType.Element)
            dcCodAnag.MaxLength = 12
            dcCodAnag.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcCodAnag)
            ' First Short column: no MaxLength applies, and the column accepts the whole Short
            ' range, -32768 to 32767. The row setter narrows that with its own list check.
            dcTipoDich = New DataColumn("TipoDich", GetType(Short), Nothing, System.Data.MappingType.Element)
            dcTipoDich.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcTipoDich)
            ' Stato is 1 character wide. Its row setter also tests the value against a list before
            ' writing.
            dcStato = New DataColumn("Stato", GetType(String), Nothing, System.Data.MappingType.Element)
            dcStato.MaxLength = 1
            dcStato.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcStato)
            ' TipoDich_IRAP mirrors TipoDich: Short, marked "PK", and gated by the same six-code
            ' list in its row setter. KEYCAF_IRAP, PrgForn_IRAP and ScaForn_IRAP that follow
            ' mirror KEYCAF, PrgForn and ScaForn in length and marking.
            dcTipoDich_IRAP = New DataColumn("TipoDich_IRAP", GetType(Short), Nothing, System.Data.MappingType.Element)
            dcTipoDich_IRAP.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcTipoDich_IRAP)
            dcKEYCAF_IRAP = New DataColumn("KEYCAF_IRAP", GetType(String), Nothing, System.Data.MappingType.Element)
            dcKEYCAF_IRAP.MaxLength = 3
            dcKEYCAF_IRAP.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcKEYCAF_IRAP)
            dcPrgForn_IRAP = New DataColumn("PrgForn_IRAP", GetType(String), Nothing, System.Data.MappingType.Element)
            dcPrgForn_IRAP.MaxLength = 3
            dcPrgForn_IRAP.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcPrgForn_IRAP)
            dcScaForn_IRAP = New DataColumn("ScaForn_IRAP", GetType(String), Nothing, System.Data.MappingType.Element)
            dcScaForn_IRAP.MaxLength = 1
            MyBase.Columns.Add(dcScaForn_IRAP)
            ' PrgTipoDichRed, ReddIrap, PrgTipoDichIrap and TipoDichSemp770 are Short columns
            ' marked "PK". In the table they differ from the unmarked Short columns further down
            ' only by that entry.
            dcPrgTipoDichRed = New DataColumn("PrgTipoDichRed", GetType(Short), Nothing, System.Data.MappingType.Element)
            dcPrgTipoDichRed.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcPrgTipoDichRed)
            dcReddIrap = New DataColumn("ReddIrap", GetType(Short), Nothing, System.Data.MappingType.Element)
            dcReddIrap.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcReddIrap)
            dcPrgTipoDichIrap = New DataColumn("PrgTipoDichIrap", GetType(Short), Nothing, System.Data.MappingType.Element)
            dcPrgTipoDichIrap.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcPrgTipoDichIrap)
            dcTipoDichSemp770 = New DataColumn("TipoDichSemp770", GetType(Short), Nothing, System.Data.MappingType.Element)
            dcTipoDichSemp770.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcTipoDichSemp770)
            ' CorrIntParz770 is a 1-character string marked "PK". Unlike Stato, its row setter has
            ' no list check.
            dcCorrIntParz770 = New DataColumn("CorrIntParz770", GetType(String), Nothing, System.Data.MappingType.Element)
            dcCorrIntParz770.MaxLength = 1
            dcCorrIntParz770.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcCorrIntParz770)
            dcTipoDichCNM = New DataColumn("TipoDichCNM", GetType(Short), Nothing, System.Data.MappingType.Element)
            dcTipoDichCNM.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcTipoDichCNM)
            ' IniPer and FinPer hold at most 8 characters each. The column checks their length
            ' only, not their content.
            dcIniPer = New DataColumn("IniPer", GetType(String), Nothing, System.Data.MappingType.Element)
            dcIniPer.MaxLength = 8
            dcIniPer.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcIniPer)
            dcFinPer = New DataColumn("FinPer", GetType(String), Nothing, System.Data.MappingType.Element)
            dcFinPer.MaxLength = 8
            dcFinPer.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcFinPer)
            ' Simulazione, 1 character and marked "PK", closes the run of marked string columns.
            ' PrgTipoDichCNM after it is the last marked Short.
            dcSimulazione = New DataColumn("Simulazione", GetType(String), Nothing, System.Data.MappingType.Element)
            dcSimulazione.MaxLength = 1
            dcSimulazione.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcSimulazione)
            dcPrgTipoDichCNM = New DataColumn("PrgTipoDichCNM", GetType(Short), Nothing, System.Data.MappingType.Element)
            dcPrgTipoDichCNM.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcPrgTipoDichCNM)
            ' CodFis and ParIva are limited to 11 characters, while CodFisR further down allows
            ' 16. A 16-character text fits CodFisR but raises ArgumentException in CodFis.
            dcCodFis = New DataColumn("CodFis", GetType(String), Nothing, System.Data.MappingType.Element)
            dcCodFis.MaxLength = 11
            MyBase.Columns.Add(dcCodFis)
            dcParIva = New DataColumn("ParIva", GetType(String), Nothing, System.Data.MappingType.Element)
            dcParIva.MaxLength = 11
            MyBase.Columns.Add(dcParIva)
            ' TelefonoS and Fax share a 14-character limit, the same as TelefonoR.
            dcTelefonoS = New DataColumn("TelefonoS", GetType(String), Nothing, System.Data.MappingType.Element)
            dcTelefonoS.MaxLength = 14
            MyBase.Columns.Add(dcTelefonoS)
            dcFax = New DataColumn("Fax", GetType(String), Nothing, System.Data.MappingType.Element)
            dcFax.MaxLength = 14
            MyBase.Columns.Add(dcFax)
            ' Denom1 and Denom2 allow 60 characters each, the widest limit in the table.
            dcDenom1 = New DataColumn("Denom1", GetType(String), Nothing, System.Data.MappingType.Element)
            dcDenom1.MaxLength = 60
            MyBase.Columns.Add(dcDenom1)
            dcDenom2 = New DataColumn("Denom2", GetType(String), Nothing, System.Data.MappingType.Element)
            dcDenom2.MaxLength = 60
            MyBase.Columns.Add(dcDenom2)
            ' EMail takes up to 50 characters. A longer text raises ArgumentException on
            ' assignment, so callers have to shorten it first.
            dcEMail = New DataColumn("EMail", GetType(String), Nothing, System.Data.MappingType.Element)
            dcEMail.MaxLength = 50
            MyBase.Columns.Add(dcEMail)
            ' The ...Leg group (MMLeg, AALeg, CodComLeg, ComLeg, ProLeg, IndLeg, CapLeg) and the
            ' ...Fis group after it use identical limits, in order 2, 4, 4, 28, 2, 30 and 5.
            dcMMLeg = New DataColumn("MMLeg", GetType(String), Nothing, System.Data.MappingType.Element)
            dcMMLeg.MaxLength = 2
            MyBase.Columns.Add(dcMMLeg)
            dcAALeg = New DataColumn("AALeg", GetType(String), Nothing, System.Data.MappingType.Element)
            dcAALeg.MaxLength = 4
            MyBase.Columns.Add(dcAALeg)
            dcCodComLeg = New DataColumn("CodComLeg", GetType(String), Nothing, System.Data.MappingType.Element)
            dcCodComLeg.MaxLength = 4
            MyBase.Columns.Add(dcCodComLeg)
            dcComLeg = New DataColumn("ComLeg", GetType(String), Nothing, System.Data.MappingType.Element)
            dcComLeg.MaxLength = 28
            MyBase.Columns.Add(dcComLeg)
            dcProLeg = New DataColumn("ProLeg", GetType(String), Nothing, System.Data.MappingType.Element)
            dcProLeg.MaxLength = 2
            MyBase.Columns.Add(dcProLeg)
            dcIndLeg = New DataColumn("IndLeg", GetType(String), Nothing, System.Data.MappingType.Element)
            dcIndLeg.MaxLength = 30
            MyBase.Columns.Add(dcIndLeg)
            dcCapLeg = New DataColumn("CapLeg", GetType(String), Nothing, System.Data.MappingType.Element)
            dcCapLeg.MaxLength = 5
            MyBase.Columns.Add(dcCapLeg)
            dcMMFis = New DataColumn("MMFis", GetType(String), Nothing, System.Data.MappingType.Element)
            dcMMFis.MaxLength = 2
            MyBase.Columns.Add(dcMMFis)
            dcAAFis = New DataColumn("AAFis", GetType(String), Nothing, System.Data.MappingType.Element)
            dcAAFis.MaxLength = 4
            MyBase.Columns.Add(dcAAFis)
            dcCodComFis = New DataColumn("CodComFis", GetType(String), Nothing, System.Data.MappingType.Element)
            dcCodComFis.MaxLength = 4
            MyBase.Columns.Add(dcCodComFis)
            dcComFis = New DataColumn("ComFis", GetType(String), Nothing, System.Data.MappingType.Element)
            dcComFis.MaxLength = 28
            MyBase.Columns.Add(dcComFis)
            dcProFis = New DataColumn("ProFis", GetType(String), Nothing, System.Data.MappingType.Element)
            dcProFis.MaxLength = 2
            MyBase.Columns.Add(dcProFis)
            dcIndFis = New DataColumn("IndFis", GetType(String), Nothing, System.Data.MappingType.Element)
            dcIndFis.MaxLength = 30
            MyBase.Columns.Add(dcIndFis)
            dcCapFis = New DataColumn("CapFis", GetType(String), Nothing, System.Data.MappingType.Element)
            dcCapFis.MaxLength = 5
            MyBase.Columns.Add(dcCapFis)
            ' Natura is 2 characters wide, matching the two-character codes its row setter
            ' accepts.
            dcNatura = New DataColumn("Natura", GetType(String), Nothing, System.Data.MappingType.Element)
            dcNatura.MaxLength = 2
            MyBase.Columns.Add(dcNatura)
            ' Situaz is 1 character, wide enough for each single-digit code in its row setter's
            ' list.
            dcSituaz = New DataColumn("Situaz", GetType(String), Nothing, System.Data.MappingType.Element)
            dcSituaz.MaxLength = 1
            MyBase.Columns.Add(dcSituaz)
            ' FiscFus takes 11 characters, the same width as CodFis and ParIva.
            dcFiscFus = New DataColumn("FiscFus", GetType(String), Nothing, System.Data.MappingType.Element)
            dcFiscFus.MaxLength = 11
            MyBase.Columns.Add(dcFiscFus)
            ' EveNat is Short, with no limit on the column beyond the Short range. The row setter
            ' gates it with the list "0|1|2|99".
            dcEveNat = New DataColumn("EveNat", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcEveNat)
            dcGrandiContr = New DataColumn("GrandiContr", GetType(String), Nothing, System.Data.MappingType.Element)
            dcGrandiContr.MaxLength = 1
            MyBase.Columns.Add(dcGrandiContr)
            ' CanoneRAI is Short. Its row setter admits the codes 0 to 3.
            dcCanoneRAI = New DataColumn("CanoneRAI", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCanoneRAI)
            ' Codif takes 6 characters and DesAt, next, 46. Both are written by row properties
            ' without checks.
            dcCodif = New DataColumn("Codif", GetType(String), Nothing, System.Data.MappingType.Element)
            dcCodif.MaxLength = 6
            MyBase.Columns.Add(dcCodif)
            dcDesAt = New DataColumn("DesAt", GetType(String), Nothing, System.Data.MappingType.Element)
            dcDesAt.MaxLength = 46
            MyBase.Columns.Add(dcDesAt)
            ' The ...R group that starts here uses its own widths: the DatVar...R columns take 8
            ' characters and the OraVar...R columns 6, where DatVar and OraVar at the top take 6
            ' and 4.
            dcCodAnaR = New DataColumn("CodAnaR", GetType(String), Nothing, System.Data.MappingType.Element)
            dcCodAnaR.MaxLength = 12
            MyBase.Columns.Add(dcCodAnaR)
            dcDatVarCarR = New DataColumn("DatVarCarR", GetType(String), Nothing, System.Data.MappingType.Element)
            dcDatVarCarR.MaxLength = 8
            MyBase.Columns.Add(dcDatVarCarR)
            dcOraVarCarR = New DataColumn("OraVarCarR", GetType(String), Nothing, System.Data.MappingType.Element)
            dcOraVarCarR.MaxLength = 6
            MyBase.Columns.Add(dcOraVarCarR)
            dcDatVarAnaR = New DataColumn("DatVarAnaR", GetType(String), Nothing, System.Data.MappingType.Element)
            dcDatVarAnaR.MaxLength = 8
            MyBase.Columns.Add(dcDatVarAnaR)
            dcOraVarAnaR = New DataColumn("OraVarAnaR", GetType(String), Nothing, System.Data.MappingType.Element)
            dcOraVarAnaR.MaxLength = 6
            MyBase.Columns.Add(dcOraVarAnaR)
            ' CodFisR allows 16 characters where CodFis allows 11. CodAnaSocR, next, repeats
            ' CodAnag's 12.
            dcCodFisR = New DataColumn("CodFisR", GetType(String), Nothing, System.Data.MappingType.Element)
            dcCodFisR.MaxLength = 16
            MyBase.Columns.Add(dcCodFisR)
            dcCodAnaSocR = New DataColumn("CodAnaSocR", GetType(String), Nothing, System.Data.MappingType.Element)
            dcCodAnaSocR.MaxLength = 12
            MyBase.Columns.Add(dcCodAnaSocR)
            ' CodFisSocDic_IRAP takes 11 characters, the same as CodFis.
            dcCodFisSocDic_IRAP = New DataColumn("CodFisSocDic_IRAP", GetType(String), Nothing, System.Data.MappingType.Element)
            dcCodFisSocDic_IRAP.MaxLength = 11
            MyBase.Columns.Add(dcCodFisSocDic_IRAP)
            ' CognomeR and NomeR are limited to 20 characters each.
            dcCognomeR = New DataColumn("CognomeR", GetType(String), Nothing, System.Data.MappingType.Element)
            dcCognomeR.MaxLength = 20
            MyBase.Columns.Add(dcCognomeR)
            dcNomeR = New DataColumn("NomeR", GetType(String), Nothing, System.Data.MappingType.Element)
            dcNomeR.MaxLength = 20
            MyBase.Columns.Add(dcNomeR)
            ' SessoR is 1 character, and its setter restricts it to a blank, "M" or "F".
            dcSessoR = New DataColumn("SessoR", GetType(String), Nothing, System.Data.MappingType.Element)
            dcSessoR.MaxLength = 1
            MyBase.Columns.Add(dcSessoR)
            dcDatNasR = New DataColumn("DatNasR", GetType(String), Nothing, System.Data.MappingType.Element)
            dcDatNasR.MaxLength = 8
            MyBase.Columns.Add(dcDatNasR)
            dcCodComNasR = New DataColumn("CodComNasR", GetType(String), Nothing, System.Data.MappingType.Element)
            dcCodComNasR.MaxLength = 4
            MyBase.Columns.Add(dcCodComNasR)
            dcComNasR = New DataColumn("ComNasR", GetType(String), Nothing, System.Data.MappingType.Element)
            dcComNasR.MaxLength = 28
            MyBase.Columns.Add(dcComNasR)
            dcProNasR = New DataColumn("ProNasR", GetType(String), Nothing, System.Data.MappingType.Element)
            dcProNasR.MaxLength = 2
            MyBase.Columns.Add(dcProNasR)
            ' CodCarR is Short. Its setter allows 0 to 9 except 4.
            dcCodCarR = New DataColumn("CodCarR", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCodCarR)
            dcDatCarR = New DataColumn("DatCarR", GetType(String), Nothing, System.Data.MappingType.Element)
            dcDatCarR.MaxLength = 8
            MyBase.Columns.Add(dcDatCarR)
            dcTelefonoR = New DataColumn("TelefonoR", GetType(String), Nothing, System.Data.MappingType.Element)
            dcTelefonoR.MaxLength = 14
            MyBase.Columns.Add(dcTelefonoR)
            ' RifConv is Short, and its setter writes any Short value unchecked.
            dcRifConv = New DataColumn("RifConv", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRifConv)
            ' NonInviareMail and all the Mail... columns are 1-character strings whose setters do
            ' not check the content.
            dcNonInviareMail = New DataColumn("NonInviareMail", GetType(String), Nothing, System.Data.MappingType.Element)
            dcNonInviareMail.MaxLength = 1
            MyBase.Columns.Add(dcNonInviareMail)
            dcMailInviataLaser = New DataColumn("MailInviataLaser", GetType(String), Nothing, System.Data.MappingType.Element)
            dcMailInviataLaser.MaxLength = 1
            MyBase.Columns.Add(dcMailInviataLaser)
            dcMailInviataImpTel = New DataColumn("MailInviataImpTel", GetType(String), Nothing, System.Data.MappingType.Element)
            dcMailInviataImpTel.MaxLength = 1
            MyBase.Columns.Add(dcMailInviataImpTel)
            ' CodReg_Irap takes 2 characters and DesReg_Irap 40. The IRAP date columns after them
            ' take 8 characters and NoTerm_IRAP 1.
            dcCodReg_Irap = New DataColumn("CodReg_Irap", GetType(String), Nothing, System.Data.MappingType.Element)
            dcCodReg_Irap.MaxLength = 2
            MyBase.Columns.Add(dcCodReg_Irap)
            dcDesReg_Irap = New DataColumn("DesReg_Irap", GetType(String), Nothing, System.Data.MappingType.Element)
            dcDesReg_Irap.MaxLength = 40
            MyBase.Columns.Add(dcDesReg_Irap)
            dcDatIniProc_IRAP = New DataColumn("DatIniProc_IRAP", GetType(String), Nothing, System.Data.MappingType.Element)
            dcDatIniProc_IRAP.MaxLength = 8
            MyBase.Columns.Add(dcDatIniProc_IRAP)
            dcDatFinProc_IRAP = New DataColumn("DatFinProc_IRAP", GetType(String), Nothing, System.Data.MappingType.Element)
            dcDatFinProc_IRAP.MaxLength = 8
            MyBase.Columns.Add(dcDatFinProc_IRAP)
            dcNoTerm_IRAP = New DataColumn("NoTerm_IRAP", GetType(String), Nothing, System.Data.MappingType.Element)
            dcNoTerm_IRAP.MaxLength = 1
            MyBase.Columns.Add(dcNoTerm_IRAP)
            dcMailInviataIrap = New DataColumn("MailInviataIrap", GetType(String), Nothing, System.Data.MappingType.Element)
            dcMailInviataIrap.MaxLength = 1
            MyBase.Columns.Add(dcMailInviataIrap)
            dcMailImpTelIrap = New DataColumn("MailImpTelIrap", GetType(String), Nothing, System.Data.MappingType.Element)
            dcMailImpTelIrap.MaxLength = 1
            MyBase.Columns.Add(dcMailImpTelIrap)
            dcMailInviataSaldoAcc = New DataColumn("MailInviataSaldoAcc", GetType(String), Nothing, System.Data.MappingType.Element)
            dcMailInviataSaldoAcc.MaxLength = 1
            MyBase.Columns.Add(dcMailInviataSaldoAcc)
            dcMailInviataIIAcc = New DataColumn("MailInviataIIAcc", GetType(String), Nothing, System.Data.MappingType.Element)
            dcMailInviataIIAcc.MaxLength = 1
            MyBase.Columns.Add(dcMailInviataIIAcc)
            dcMailInviataCirc = New DataColumn("MailInviataCirc", GetType(String), Nothing, System.Data.MappingType.Element)
            dcMailInviataCirc.MaxLength = 1
            MyBase.Columns.Add(dcMailInviataCirc)
            dcMailInviataVers = New DataColumn("MailInviataVers", GetType(String), Nothing, System.Data.MappingType.Element)
            dcMailInviataVers.MaxLength = 1
            MyBase.Columns.Add(dcMailInviataVers)
            ' ForzaQuadro and CollImmobiliDis are single characters with unchecked setters.
            dcForzaQuadro = New DataColumn("ForzaQuadro", GetType(String), Nothing, System.Data.MappingType.Element)
            dcForzaQuadro.MaxLength = 1
            MyBase.Columns.Add(dcForzaQuadro)
            dcCollImmobiliDis = New DataColumn("CollImmobiliDis", GetType(String), Nothing, System.Data.MappingType.Element)
            dcCollImmobiliDis.MaxLength = 1
            MyBase.Columns.Add(dcCollImmobiliDis)
            ' VariazioneCodFis is Short. Its setter admits 0 and 1.
            dcVariazioneCodFis = New DataColumn("VariazioneCodFis", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcVariazioneCodFis)
            ' StatoPost uses the same width and the same setter list as Stato.
            dcStatoPost = New DataColumn("StatoPost", GetType(String), Nothing, System.Data.MappingType.Element)
            dcStatoPost.MaxLength = 1
            MyBase.Columns.Add(dcStatoPost)
            ' DatEffGiu and DatCarRPrec take 8 characters each, the same width as DatCarR.
            dcDatEffGiu = New DataColumn("DatEffGiu", GetType(String), Nothing, System.Data.MappingType.Element)
            dcDatEffGiu.MaxLength = 8
            MyBase.Columns.Add(dcDatEffGiu)
            dcDatCarRPrec = New DataColumn("DatCarRPrec", GetType(String), Nothing, System.Data.MappingType.Element)
            dcDatCarRPrec.MaxLength = 8
            MyBase.Columns.Add(dcDatCarRPrec)
            ' StatoTelDich and StatoTelDichIrap are Short with unchecked setters, unlike StatoPost
            ' above.
            dcStatoTelDich = New DataColumn("StatoTelDich", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcStatoTelDich)
            dcStatoTelDichIrap = New DataColumn("StatoTelDichIrap", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcStatoTelDichIrap)
            ' ImpresaSociale and Art32Quater are single characters, written unchecked.
            dcImpresaSociale = New DataColumn("ImpresaSociale", GetType(String), Nothing, System.Data.MappingType.Element)
            dcImpresaSociale.MaxLength = 1
            MyBase.Columns.Add(dcImpresaSociale)
            dcArt32Quater = New DataColumn("Art32Quater", GetType(String), Nothing, System.Data.MappingType.Element)
            dcArt32Quater.MaxLength = 1
            MyBase.Columns.Add(dcArt32Quater)
            dcMailInviataVer = New DataColumn("MailInviataVer", GetType(String), Nothing, System.Data.MappingType.Element)
            dcMailInviataVer.MaxLength = 1
            MyBase.Columns.Add(dcMailInviataVer)
            dcMailInviataRiep = New DataColumn("MailInviataRiep", GetType(String), Nothing, System.Data.MappingType.Element)
            dcMailInviataRiep.MaxLength = 1
            MyBase.Columns.Add(dcMailInviataRiep)
            dcMailInvVersamenti = New DataColumn("MailInvVersamenti", GetType(String), Nothing, System.Data.MappingType.Element)
            dcMailInvVersamenti.MaxLength = 1
            MyBase.Columns.Add(dcMailInvVersamenti)
            ' CodCafCassFisc has the 3-character width of KEYCAF.
            dcCodCafCassFisc = New DataColumn("CodCafCassFisc", GetType(String), Nothing, System.Data.MappingType.Element)
            dcCodCafCassFisc.MaxLength = 3
            MyBase.Columns.Add(dcCodCafCassFisc)
            ' The four StatoOTP... columns are Short, with setters that write any value.
            dcStatoOTPImpTelRedd = New DataColumn("StatoOTPImpTelRedd", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcStatoOTPImpTelRedd)
            dcStatoOTPImpTelIrap = New DataColumn("StatoOTPImpTelIrap", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcStatoOTPImpTelIrap)
            dcStatoOTPImpTelRipUt = New DataColumn("StatoOTPImpTelRipUt", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcStatoOTPImpTelRipUt)
            dcStatoOTPCreOn = New DataColumn("StatoOTPCreOn", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcStatoOTPCreOn)
            ' Sys_NumArc takes 3 characters. A longer value raises ArgumentException when
            ' assigned, before any key check runs.
            dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(String), Nothing, System.Data.MappingType.Element)
            dcSys_NumArc.MaxLength = 3
            MyBase.Columns.Add(dcSys_NumArc)
            ' Sys_Identity is numbered by the table: AllowDBNull is False and AutoIncrement uses
            ' seed 1 and step 1, so rows created from a fresh table get 1, 2 and 3 in creation
            ' order. It is not part of the key, so the table does not check these numbers for
            ' uniqueness.
            dcSys_Identity = New DataColumn("Sys_Identity", GetType(Integer), Nothing, System.Data.MappingType.Element)
            dcSys_Identity.AllowDBNull = False
            dcSys_Identity.AutoIncrement = True
            dcSys_Identity.AutoIncrementSeed = 1
            dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(dcSys_Identity)
            ' Primary key on KeyDic and Sys_NumArc, in that order, and FindByKey passes bridator values
            ' in the same order. Being a primary key, both columns reject null. Example: rows
            ' ("A1", "001") and ("A1", "002") can coexist, but a second ("A1", "001") raises a
            ' ConstraintException while constraints are enforced.
            MyBase.Constraints.Add(New UniqueConstraint("Uqc750_001", New DataColumn() {dcKeyDic, dcSys_NumArc}, True))
        End Sub

        ''' <summary>
        ''' Read-only accessors for the cached column fields. They do no lookup, so after
        ''' deserialization each one returns Nothing for any column the schema lacked.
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
        ''' KeyDicColumn and Sys_NumArcColumn return the two primary-key columns. Code that builds a
        ''' key array for Rows.Find has to keep that order, as FindByKey does.
        ''' </summary>
        Public ReadOnly Property KeyDicColumn() As DataColumn
            Get
                Return dcKeyDic
            End Get
        End Property
        Public ReadOnly Property KeyRagSocColumn() As DataColumn
            Get
                Return dcKeyRagSoc
            End Get
        End Property
        Public ReadOnly Property KeyCodFisColumn() As DataColumn
            Get
                Return dcKeyCodFis
            End Get
        End Property
        Public ReadOnly Property SubInsColumn() As DataColumn
            Get
                Return dcSubIns
            End Get
        End Property
        Public ReadOnly Property C_CodRegColumn() As DataColumn
            Get
                Return dcC_CodReg
            End Get
        End Property
        Public ReadOnly Property C_CodProColumn() As DataColumn
            Get
                Return dcC_CodPro
            End Get
        End Property
        Public ReadOnly Property C_CodComColumn() As DataColumn
            Get
                Return dcC_CodCom
            End Get
        End Property
        Public ReadOnly Property C_CodZonColumn() As DataColumn
            Get
                Return dcC_CodZon
            End Get
        End Property
        Public ReadOnly Property KEYCAFColumn() As DataColumn
            Get
                Return dcKEYCAF
            End Get
        End Property
        Public ReadOnly Property PrgFornColumn() As DataColumn
            Get
                Return dcPrgForn
            End Get
        End Property
        Public ReadOnly Property ScaFornColumn() As DataColumn
            Get
                Return dcScaForn
            End Get
        End Property
        Public ReadOnly Property CodAnagColumn() As DataColumn
            Get
                Return dcCodAnag
            End Get
        End Property
        ''' <summary>
        ''' TipoDichColumn is the column the TipoDich row setter writes after its list check, so
        ''' code that writes through this column directly skips that check.
        ''' </summary>
        Public ReadOnly Property TipoDichColumn() As DataColumn
            Get
                Return dcTipoDich
            End Get
        End Property
        Public ReadOnly Property StatoColumn() As DataColumn
            Get
                Return dcStato
            End Get
        End Property
        Public ReadOnly Property TipoDich_IRAPColumn() As DataColumn
            Get
                Return dcTipoDich_IRAP
            End Get
        End Property
        Public ReadOnly Property KEYCAF_IRAPColumn() As DataColumn
            Get
                Return dcKEYCAF_IRAP
            End Get
        End Property
        Public ReadOnly Property PrgForn_IRAPColumn() As DataColumn
            Get
                Return dcPrgForn_IRAP
            End Get
        End Property
        Public ReadOnly Property ScaForn_IRAPColumn() As DataColumn
            Get
                Return dcScaForn_IRAP
            End Get
        End Property
        Public ReadOnly Property PrgTipoDichRedColumn() As DataColumn
            Get
                Return dcPrgTipoDichRed
            End Get
        End Property
        Public ReadOnly Property ReddIrapColumn() As DataColumn
            Get
                Return dcReddIrap
            End Get
        End Property
        Public ReadOnly Property PrgTipoDichIrapColumn() As DataColumn
            Get
                Return dcPrgTipoDichIrap
            End Get
        End Property
        Public ReadOnly Property TipoDichSemp770Column() As DataColumn
            Get
                Return dcTipoDichSemp770
            End Get
        End Property
        Public ReadOnly Property CorrIntParz770Column() As DataColumn
            Get
                Return dcCorrIntParz770
            End Get
        End Property
        Public ReadOnly Property TipoDichCNMColumn() As DataColumn
            Get
                Return dcTipoDichCNM
            End Get
        End Property
        Public ReadOnly Property IniPerColumn() As DataColumn
            Get
                Return dcIniPer
            End Get
        End Property
        Public ReadOnly Property FinPerColumn() As DataColumn
            Get
                Return dcFinPer
            End Get
        End Property
        Public ReadOnly Property SimulazioneColumn() As DataColumn
            Get
                Return dcSimulazione
            End Get
        End Property
        Public ReadOnly Property PrgTipoDichCNMColumn() As DataColumn
            Get
                Return dcPrgTipoDichCNM
            End Get
        End Property
        Public ReadOnly Property CodFisColumn() As DataColumn
            Get
                Return dcCodFis
            End Get
        End Property
        Public ReadOnly Property ParIvaColumn() As DataColumn
            Get
                Return dcParIva
            End Get
        End Property
        Public ReadOnly Property TelefonoSColumn() As DataColumn
            Get
                Return dcTelefonoS
            End Get
        End Property
        Public ReadOnly Property FaxColumn() As DataColumn
            Get
                Return dcFax
            End Get
        End Property
        Public ReadOnly Property Denom1Column() As DataColumn
            Get
                Return dcDenom1
            End Get
        End Property
        Public ReadOnly Property Denom2Column() As DataColumn
            Get
                Return dcDenom2
            End Get
        End Property
        Public ReadOnly Property EMailColumn() As DataColumn
            Get
                Return dcEMail
            End Get
        End Property
        Public ReadOnly Property MMLegColumn() As DataColumn
            Get
                Return dcMMLeg
            End Get
        End Property
        Public ReadOnly Property AALegColumn() As DataColumn
            Get
                Return dcAALeg
            End Get
        End Property
        Public ReadOnly Property CodComLegColumn() As DataColumn
            Get
                Return dcCodComLeg
            End Get
        End Property
        Public ReadOnly Property ComLegColumn() As DataColumn
            Get
                Return dcComLeg
            End Get
        End Property
        Public ReadOnly Property ProLegColumn() As DataColumn
            Get
                Return dcProLeg
            End Get
        End Property
        Public ReadOnly Property IndLegColumn() As DataColumn
            Get
                Return dcIndLeg
            End Get
        End Property
        Public ReadOnly Property CapLegColumn() As DataColumn
            Get
                Return dcCapLeg
            End Get
        End Property
        Public ReadOnly Property MMFisColumn() As DataColumn
            Get
                Return dcMMFis
            End Get
        End Property
        Public ReadOnly Property AAFisColumn() As DataColumn
            Get
                Return dcAAFis
            End Get
        End Property
        Public ReadOnly Property CodComFisColumn() As DataColumn
            Get
                Return dcCodComFis
            End Get
        End Property
        Public ReadOnly Property ComFisColumn() As DataColumn
            Get
                Return dcComFis
            End Get
        End Property
        Public ReadOnly Property ProFisColumn() As DataColumn
            Get
                Return dcProFis
            End Get
        End Property
        Public ReadOnly Property IndFisColumn() As DataColumn
            Get
                Return dcIndFis
            End Get
        End Property
        Public ReadOnly Property CapFisColumn() As DataColumn
            Get
                Return dcCapFis
            End Get
        End Property
        Public ReadOnly Property NaturaColumn() As DataColumn
            Get
                Return dcNatura
            End Get
        End Property
        Public ReadOnly Property SituazColumn() As DataColumn
            Get
                Return dcSituaz
            End Get
        End Property
        Public ReadOnly Property FiscFusColumn() As DataColumn
            Get
                Return dcFiscFus
            End Get
        End Property
        Public ReadOnly Property EveNatColumn() As DataColumn
            Get
                Return dcEveNat
            End Get
        End Property
        Public ReadOnly Property GrandiContrColumn() As DataColumn
            Get
                Return dcGrandiContr
            End Get
        End Property
        Public ReadOnly Property CanoneRAIColumn() As DataColumn
            Get
                Return dcCanoneRAI
            End Get
        End Property
        Public ReadOnly Property CodifColumn() As DataColumn
            Get
                Return dcCodif
            End Get
        End Property
        Public ReadOnly Property DesAtColumn() As DataColumn
            Get
                Return dcDesAt
            End Get
        End Property
        Public ReadOnly Property CodAnaRColumn() As DataColumn
            Get
                Return dcCodAnaR
            End Get
        End Property
        Public ReadOnly Property DatVarCarRColumn() As DataColumn
            Get
                Return dcDatVarCarR
            End Get
        End Property
        Public ReadOnly Property OraVarCarRColumn() As DataColumn
            Get
                Return dcOraVarCarR
            End Get
        End Property
        Public ReadOnly Property DatVarAnaRColumn() As DataColumn
            Get
                Return dcDatVarAnaR
            End Get
        End Property
        Public ReadOnly Property OraVarAnaRColumn() As DataColumn
            Get
                Return dcOraVarAnaR
            End Get
        End Property
        Public ReadOnly Property CodFisRColumn() As DataColumn
            Get
                Return dcCodFisR
            End Get
        End Property
        Public ReadOnly Property CodAnaSocRColumn() As DataColumn
            Get
                Return dcCodAnaSocR
            End Get
        End Property
        Public ReadOnly Property CodFisSocDic_IRAPColumn() As DataColumn
            Get
                Return dcCodFisSocDic_IRAP
            End Get
        End Property
        Public ReadOnly Property CognomeRColumn() As DataColumn
            Get
                Return dcCognomeR
            End Get
        End Property
        Public ReadOnly Property NomeRColumn() As DataColumn
            Get
                Return dcNomeR
            End Get
        End Property
        Public ReadOnly Property SessoRColumn() As DataColumn
            Get
                Return dcSessoR
            End Get
        End Property
        Public ReadOnly Property DatNasRColumn() As DataColumn
            Get
                Return dcDatNasR
            End Get
        End Property
        Public ReadOnly Property CodComNasRColumn() As DataColumn
            Get
                Return dcCodComNasR
            End Get
        End Property
        Public ReadOnly Property ComNasRColumn() As DataColumn
            Get
                Return dcComNasR
            End Get
        End Property
        Public ReadOnly Property ProNasRColumn() As DataColumn
            Get
                Return dcProNasR
            End Get
        End Property
        Public ReadOnly Property CodCarRColumn() As DataColumn
            Get
                Return dcCodCarR
            End Get
        End Property
        Public ReadOnly Property DatCarRColumn() As DataColumn
            Get
                Return dcDatCarR
            End Get
        End Property
        Public ReadOnly Property TelefonoRColumn() As DataColumn
            Get
                Return dcTelefonoR
            End Get
        End Property
        Public ReadOnly Property RifConvColumn() As DataColumn
            Get
                Return dcRifConv
            End Get
        End Property
        Public ReadOnly Property NonInviareMailColumn() As DataColumn
            Get
                Return dcNonInviareMail
            End Get
        End Property
        Public ReadOnly Property MailInviataLaserColumn() As DataColumn
            Get
                Return dcMailInviataLaser
            End Get
        End Property
        Public ReadOnly Property MailInviataImpTelColumn() As DataColumn
            Get
                Return dcMailInviataImpTel
            End Get
        End Property
        Public ReadOnly Property CodReg_IrapColumn() As DataColumn
            Get
                Return dcCodReg_Irap
            End Get
        End Property
        Public ReadOnly Property DesReg_IrapColumn() As DataColumn
            Get
                Return dcDesReg_Irap
            End Get
        End Property
        Public ReadOnly Property DatIniProc_IRAPColumn() As DataColumn
            Get
                Return dcDatIniProc_IRAP
            End Get
        End Property
        Public ReadOnly Property DatFinProc_IRAPColumn() As DataColumn
            Get
                Return dcDatFinProc_IRAP
            End Get
        End Property
        Public ReadOnly Property NoTerm_IRAPColumn() As DataColumn
            Get
                Return dcNoTerm_IRAP
            End Get
        End Property
        Public ReadOnly Property MailInviataIrapColumn() As DataColumn
            Get
                Return dcMailInviataIrap
            End Get
        End Property
        Public ReadOnly Property MailImpTelIrapColumn() As DataColumn
            Get
                Return dcMailImpTelIrap
            End Get
        End Property
        Public ReadOnly Property MailInviataSaldoAccColumn() As DataColumn
            Get
                Return dcMailInviataSaldoAcc
            End Get
        End Property
        Public ReadOnly Property MailInviataIIAccColumn() As DataColumn
            Get
                Return dcMailInviataIIAcc
            End Get
        End Property
        Public ReadOnly Property MailInviataCircColumn() As DataColumn
            Get
                Return dcMailInviataCirc
            End Get
        End Property
        Public ReadOnly Property MailInviataVersColumn() As DataColumn
            Get
                Return dcMailInviataVers
            End Get
        End Property
        Public ReadOnly Property ForzaQuadroColumn() As DataColumn
            Get
                Return dcForzaQuadro
            End Get
        End Property
        Public ReadOnly Property CollImmobiliDisColumn() As DataColumn
            Get
                Return dcCollImmobiliDis
            End Get
        End Property
        Public ReadOnly Property VariazioneCodFisColumn() As DataColumn
            Get
                Return dcVariazioneCodFis
            End Get
        End Property
        Public ReadOnly Property StatoPostColumn() As DataColumn
            Get
                Return dcStatoPost
            End Get
        End Property
        Public ReadOnly Property DatEffGiuColumn() As DataColumn
            Get
                Return dcDatEffGiu
            End Get
        End Property
        Public ReadOnly Property DatCarRPrecColumn() As DataColumn
            Get
                Return dcDatCarRPrec
            End Get
        End Property
        Public ReadOnly Property StatoTelDichColumn() As DataColumn
            Get
                Return dcStatoTelDich
            End Get
        End Property
        Public ReadOnly Property StatoTelDichIrapColumn() As DataColumn
            Get
                Return dcStatoTelDichIrap
            End Get
        End Property
        Public ReadOnly Property ImpresaSocialeColumn() As DataColumn
            Get
                Return dcImpresaSociale
            End Get
        End Property
        Public ReadOnly Property Art32QuaterColumn() As DataColumn
            Get
                Return dcArt32Quater
            End Get
        End Property
        Public ReadOnly Property MailInviataVerColumn() As DataColumn
            Get
                Return dcMailInviataVer
            End Get
        End Property
        Public ReadOnly Property MailInviataRiepColumn() As DataColumn
            Get
                Return dcMailInviataRiep
            End Get
        End Property
        Public ReadOnly Property MailInvVersamentiColumn() As DataColumn
            Get
                Return dcMailInvVersamenti
            End Get
        End Property
        Public ReadOnly Property CodCafCassFiscColumn() As DataColumn
            Get
                Return dcCodCafCassFisc
            End Get
        End Property
        Public ReadOnly Property StatoOTPImpTelReddColumn() As DataColumn
            Get
                Return dcStatoOTPImpTelRedd
            End Get
        End Property
        Public ReadOnly Property StatoOTPImpTelIrapColumn() As DataColumn
            Get
                Return dcStatoOTPImpTelIrap
            End Get
        End Property
        Public ReadOnly Property StatoOTPImpTelRipUtColumn() As DataColumn
            Get
                Return dcStatoOTPImpTelRipUt
            End Get
        End Property
        Public ReadOnly Property StatoOTPCreOnColumn() As DataColumn
            Get
                Return dcStatoOTPCreOn
            End Get
        End Property
        Public ReadOnly Property Sys_NumArcColumn() As DataColumn
            Get
                Return dcSys_NumArc
            End Get
        End Property
        Public ReadOnly Property Sys_IdentityColumn() As DataColumn
            Get
                Return dcSys_Identity
            End Get
        End Property

        ''' <summary>
        ''' Counts each entry in Rows, and that collection keeps rows marked Deleted until
        ''' AcceptChanges. Example: with 3 rows of which one was deleted, Count stays 3 until the
        ''' changes are accepted.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return MyBase.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Indexes Rows by position. An index below 0, or at or above the row count, raises
        ''' IndexOutOfRangeException. The cast holds because NewRowFromBuilder makes each row of
        ''' this table a _750_001Row.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As _750_001Row
            Get
                Return CType(Me.Rows(index), _750_001Row)
            End Get
        End Property

        ''' <summary>
        ''' Overridden for the same reason as the set's Clone: the cached fields have to be rebound
        ''' to the clone's own columns.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As _750_001DataTable
            ' The base clone builds an instance of this same class and copies columns and
            ' constraints but no rows, so the CType succeeds and the clone starts empty.
            cln = CType(MyBase.Clone, _750_001DataTable)
            ' InitVars rebinds each field by name to the clone's own Columns. The clone's row
            ' properties then never depend on how the base populated the new instance.
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' NewRow creates the row through NewRowFromBuilder, which is why the CType to _750_001Row
        ''' succeeds. The row has the table's schema and an auto-numbered Sys_Identity, but stays
        ''' detached until Add_750_001Row.
        ''' </summary>
        Public Function New_750_001Row() As _750_001Row
            Return CType(MyBase.NewRow, _750_001Row)
        End Function

        ''' <summary>
        ''' Rows.Remove takes the row out of the collection entirely, as Delete followed by
        ''' AcceptChanges would, so later change tracking sees no deleted row for it. A row not in
        ''' this table raises ArgumentException.
        ''' </summary>
        Public Sub Remove_750_001Row(ByVal row As _750_001Row)
            MyBase.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' The row should come from New_750_001Row on this table. A row that already belongs to a
        ''' table raises ArgumentException. The key check described in InitClass happens at this
        ''' add.
        ''' </summary>
        Public Sub Add_750_001Row(ByVal row As _750_001Row)
            MyBase.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Lets For Each run directly over the table. Items come back typed as Object; they are
        ''' _750_001Row instances, and rows marked Deleted are included.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return MyBase.Rows.GetEnumerator
        End Function
        ''' <summary>
        ''' Each row the table creates, whether by NewRow or while loading and merging, is built
        ''' here. That is what makes the row casts elsewhere in this class succeed, and each row
        ''' caches its owning table in its constructor.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New _750_001Row(builder)
        End Function
        ''' <summary>
        ''' Tells the table which row type to use when it builds row arrays, such as the array
        ''' Select returns, so those arrays hold _750_001Row.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_001Row)
        End Function

        ''' <summary>
        ''' Looks up a row by primary key, KeyDic first and Sys_NumArc second, matching the order of
        ''' the unique constraint. Example: FindByKey("A1", "002") returns the row with KeyDic "A1"
        ''' and Sys_NumArc "002", or Nothing when none exists.
        ''' </summary>
        Public Function FindByKey(ByVal KeyDic As String, ByVal Sys_NumArc As String) As _750_001Row
            ' Rows.Find needs a primary key on the table. A table whose merged schema came without
            ' one raises MissingPrimaryKeyException here.
            Dim objRow As DataRow = MyBase.Rows.Find(New Object() {KeyDic, Sys_NumArc})
            If objRow Is Nothing Then
                Return Nothing
            Else
                Return CType(objRow, _750_001Row)
            End If
        End Function
    End Class

    ''' <summary>
    ''' Typed row for "750_001". Each property resolves its column through the owning table's
    ''' ...Column property and leaves the reading and writing to the DataRowBase helpers GetField...
    ''' and SetField, passing the column name along.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class _750_001Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Owning table, cached at construction so each property reaches bridator column without a
        ''' lookup.
        ''' </summary>
        Private dt750_001 As _750_001DataTable

        ''' <summary>
        ''' Friend scope keeps code outside this assembly from creating rows directly. In this
        ''' class, rows are created only through the table's NewRowFromBuilder.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' The builder has already tied the row to bridator table, so Me.Table is set at this point.
            Me.dt750_001 = CType(Me.Table, _750_001DataTable)
        End Sub

        ''' <summary>
        ''' Pattern shared by each row property. The getter passes the current cell value Me(column)
        ''' and the column name to the DataRowBase getter for the type, GetFieldString here. The
        ''' setter passes the current cell value, the new value and the column name to SetField.
        ''' Both take the name from the cached column, so they follow any rename made in InitClass.
        ''' </summary>
        Public Property FLAG() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.FLAGColumn), Me.dt750_001.FLAGColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                ' No check before SetField: any string is handed on, and the length limit of 1 is
                ' left to the column.
                MyBase.SetField(Me(Me.dt750_001.FLAGColumn), Value, Me.dt750_001.FLAGColumn.ColumnName)
            End Set
        End Property

        Public Property DatVar() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.DatVarColumn), Me.dt750_001.DatVarColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.DatVarColumn), Value, Me.dt750_001.DatVarColumn.ColumnName)
            End Set
        End Property

        Public Property OraVar() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.OraVarColumn), Me.dt750_001.OraVarColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.OraVarColumn), Value, Me.dt750_001.OraVarColumn.ColumnName)
            End Set
        End Property

        Public Property FlagEdit() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.FlagEditColumn), Me.dt750_001.FlagEditColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.FlagEditColumn), Value, Me.dt750_001.FlagEditColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' KeyDic is part of the primary key. If a new value reaches the column of a row already in
        ''' the table, the key is checked again, and a pair that another row holds raises
        ''' ConstraintException.
        ''' </summary>
        Public Property KeyDic() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.KeyDicColumn), Me.dt750_001.KeyDicColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.KeyDicColumn), Value, Me.dt750_001.KeyDicColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' KeyRagSoc is outside the unique key, so changing it cannot collide with another row.
        ''' Only the 40-character limit applies.
        ''' </summary>
        Public Property KeyRagSoc() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.KeyRagSocColumn), Me.dt750_001.KeyRagSocColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.KeyRagSocColumn), Value, Me.dt750_001.KeyRagSocColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' KeyCodFis is also outside the unique key despite its "PK" entry. The table checks a new
        ''' value only against the 17-character limit.
        ''' </summary>
        Public Property KeyCodFis() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.KeyCodFisColumn), Me.dt750_001.KeyCodFisColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.KeyCodFisColumn), Value, Me.dt750_001.KeyCodFisColumn.ColumnName)
            End Set
        End Property

        Public Property SubIns() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.SubInsColumn), Me.dt750_001.SubInsColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.SubInsColumn), Value, Me.dt750_001.SubInsColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' C_CodReg is handed to SetField unchanged, like the other C_Cod... properties. Their
        ''' limits of 1, 2, 4 and 8 characters are the table's only bounds on them.
        ''' </summary>
        Public Property C_CodReg() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.C_CodRegColumn), Me.dt750_001.C_CodRegColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.C_CodRegColumn), Value, Me.dt750_001.C_CodRegColumn.ColumnName)
            End Set
        End Property

        Public Property C_CodPro() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.C_CodProColumn), Me.dt750_001.C_CodProColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.C_CodProColumn), Value, Me.dt750_001.C_CodProColumn.ColumnName)
            End Set
        End Property

        Public Property C_CodCom() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.C_CodComColumn), Me.dt750_001.C_CodComColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.C_CodComColumn), Value, Me.dt750_001.C_CodComColumn.ColumnName)
            End Set
        End Property

        Public Property C_CodZon() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.C_CodZonColumn), Me.dt750_001.C_CodZonColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.C_CodZonColumn), Value, Me.dt750_001.C_CodZonColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' KEYCAF, PrgForn and ScaForn are written without list checks. Their widths of 3, 3 and 1
        ''' come from the columns.
        ''' </summary>
        Public Property KEYCAF() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.KEYCAFColumn), Me.dt750_001.KEYCAFColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.KEYCAFColumn), Value, Me.dt750_001.KEYCAFColumn.ColumnName)
            End Set
        End Property

        Public Property PrgForn() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.PrgFornColumn), Me.dt750_001.PrgFornColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.PrgFornColumn), Value, Me.dt750_001.PrgFornColumn.ColumnName)
            End Set
        End Property

        Public Property ScaForn() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.ScaFornColumn), Me.dt750_001.ScaFornColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.ScaFornColumn), Value, Me.dt750_001.ScaFornColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' CodAnag is written unchecked, limited only by its 12-character column.
        ''' </summary>
        Public Property CodAnag() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.CodAnagColumn), Me.dt750_001.CodAnagColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.CodAnagColumn), Value, Me.dt750_001.CodAnagColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' TipoDich is Short both in the column and here, and it is read through GetFieldShort. Its
        ''' setter is the first in this class to gate the value with a list.
        ''' </summary>
        Public Property TipoDich() As Short
            Get
                Return (MyBase.GetFieldShort(Me(Me.dt750_001.TipoDichColumn), Me.dt750_001.TipoDichColumn.ColumnName))
            End Get
            Set(ByVal Value As Short)
                ' The value is accepted only when bridator text appears in "0|1|2|3|4|5". For example,
                ' 3 becomes "3" and is stored. A rejected value such as 7 shows a message box and
                ' returns: the column keeps bridator previous value and no exception reaches the
                ' caller.
                Select Case CStr("0|1|2|3|4|5").Contains(Value.ToString)
                    Case True
                        MyBase.SetField(Me(Me.dt750_001.TipoDichColumn), Value, Me.dt750_001.TipoDichColumn.ColumnName)
                    Case Else
                        MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TipoDich della tabella 750_001", Value.ToString))
                End Select
            End Set
        End Property

        Public Property Stato() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.StatoColumn), Me.dt750_001.StatoColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                ' Stato is tested against " |1|2|3|4": "2" is stored, while "5" shows the message
                ' box and the previous value stays. The space at the start of the list lets a
                ' single blank through.
                Select Case CStr(" |1|2|3|4").Contains(Value.ToString)
                    Case True
                        MyBase.SetField(Me(Me.dt750_001.StatoColumn), Value, Me.dt750_001.StatoColumn.ColumnName)
                    Case Else
                        MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Stato della tabella 750_001", Value.ToString))
                End Select
            End Set
        End Property

        Public Property TipoDich_IRAP() As Short
            Get
                Return (MyBase.GetFieldShort(Me(Me.dt750_001.TipoDich_IRAPColumn), Me.dt750_001.TipoDich_IRAPColumn.ColumnName))
            End Get
            Set(ByVal Value As Short)
                ' Same six codes as TipoDich: 0 passes as "0", while 6 shows a message naming
                ' TipoDich_IRAP and leaves the cell unchanged.
                Select Case CStr("0|1|2|3|4|5").Contains(Value.ToString)
                    Case True
                        MyBase.SetField(Me(Me.dt750_001.TipoDich_IRAPColumn), Value, Me.dt750_001.TipoDich_IRAPColumn.ColumnName)
                    Case Else
                        MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TipoDich_IRAP della tabella 750_001", Value.ToString))
                End Select
            End Set
        End Property

        ''' <summary>
        ''' The three _IRAP text properties that start here are written unchecked, within widths of
        ''' 3, 3 and 1.
        ''' </summary>
        Public Property KEYCAF_IRAP() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.KEYCAF_IRAPColumn), Me.dt750_001.KEYCAF_IRAPColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.KEYCAF_IRAPColumn), Value, Me.dt750_001.KEYCAF_IRAPColumn.ColumnName)
            End Set
        End Property

        Public Property PrgForn_IRAP() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.PrgForn_IRAPColumn), Me.dt750_001.PrgForn_IRAPColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.PrgForn_IRAPColumn), Value, Me.dt750_001.PrgForn_IRAPColumn.ColumnName)
            End Set
        End Property

        Public Property ScaForn_IRAP() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.ScaForn_IRAPColumn), Me.dt750_001.ScaForn_IRAPColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.ScaForn_IRAPColumn), Value, Me.dt750_001.ScaForn_IRAPColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' PrgTipoDichRed, ReddIrap, PrgTipoDichIrap, TipoDichSemp770 and TipoDichCNM are marked
        ''' "PK" in the schema, yet their setters write any Short without a list check.
        ''' </summary>
        Public Property PrgTipoDichRed() As Short
            Get
                Return (MyBase.GetFieldShort(Me(Me.dt750_001.PrgTipoDichRedColumn), Me.dt750_001.PrgTipoDichRedColumn.ColumnName))
            End Get
            Set(ByVal Value As Short)
                MyBase.SetField(Me(Me.dt750_001.PrgTipoDichRedColumn), Value, Me.dt750_001.PrgTipoDichRedColumn.ColumnName)
            End Set
        End Property

        Public Property ReddIrap() As Short
            Get
                Return (MyBase.GetFieldShort(Me(Me.dt750_001.ReddIrapColumn), Me.dt750_001.ReddIrapColumn.ColumnName))
            End Get
            Set(ByVal Value As Short)
                MyBase.SetField(Me(Me.dt750_001.ReddIrapColumn), Value, Me.dt750_001.ReddIrapColumn.ColumnName)
            End Set
        End Property

        Public Property PrgTipoDichIrap() As Short
            Get
                Return (MyBase.GetFieldShort(Me(Me.dt750_001.PrgTipoDichIrapColumn), Me.dt750_001.PrgTipoDichIrapColumn.ColumnName))
            End Get
            Set(ByVal Value As Short)
                MyBase.SetField(Me(Me.dt750_001.PrgTipoDichIrapColumn), Value, Me.dt750_001.PrgTipoDichIrapColumn.ColumnName)
            End Set
        End Property

        Public Property TipoDichSemp770() As Short
            Get
                Return (MyBase.GetFieldShort(Me(Me.dt750_001.TipoDichSemp770Column), Me.dt750_001.TipoDichSemp770Column.ColumnName))
            End Get
            Set(ByVal Value As Short)
                MyBase.SetField(Me(Me.dt750_001.TipoDichSemp770Column), Value, Me.dt750_001.TipoDichSemp770Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' CorrIntParz770 passes any text to SetField. Only the column's 1-character limit applies.
        ''' </summary>
        Public Property CorrIntParz770() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.CorrIntParz770Column), Me.dt750_001.CorrIntParz770Column.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.CorrIntParz770Column), Value, Me.dt750_001.CorrIntParz770Column.ColumnName)
            End Set
        End Property

        Public Property TipoDichCNM() As Short
            Get
                Return (MyBase.GetFieldShort(Me(Me.dt750_001.TipoDichCNMColumn), Me.dt750_001.TipoDichCNMColumn.ColumnName))
            End Get
            Set(ByVal Value As Short)
                MyBase.SetField(Me(Me.dt750_001.TipoDichCNMColumn), Value, Me.dt750_001.TipoDichCNMColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' IniPer and FinPer are kept as text of up to 8 characters. No conversion happens in
        ''' either direction.
        ''' </summary>
        Public Property IniPer() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.IniPerColumn), Me.dt750_001.IniPerColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.IniPerColumn), Value, Me.dt750_001.IniPerColumn.ColumnName)
            End Set
        End Property

        Public Property FinPer() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.FinPerColumn), Me.dt750_001.FinPerColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.FinPerColumn), Value, Me.dt750_001.FinPerColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Simulazione is written without a list check, limited to 1 character by its column.
        ''' </summary>
        Public Property Simulazione() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.SimulazioneColumn), Me.dt750_001.SimulazioneColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.SimulazioneColumn), Value, Me.dt750_001.SimulazioneColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' PrgTipoDichCNM is the last of the Short properties marked "PK" in the schema, and like
        ''' the others it writes any Short.
        ''' </summary>
        Public Property PrgTipoDichCNM() As Short
            Get
                Return (MyBase.GetFieldShort(Me(Me.dt750_001.PrgTipoDichCNMColumn), Me.dt750_001.PrgTipoDichCNMColumn.ColumnName))
            End Get
            Set(ByVal Value As Short)
                MyBase.SetField(Me(Me.dt750_001.PrgTipoDichCNMColumn), Value, Me.dt750_001.PrgTipoDichCNMColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' CodFis is handed on unchanged. The column's 11-character limit is the only bound on it
        ''' in this class.
        ''' </summary>
        Public Property CodFis() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.CodFisColumn), Me.dt750_001.CodFisColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.CodFisColumn), Value, Me.dt750_001.CodFisColumn.ColumnName)
            End Set
        End Property

        Public Property ParIva() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.ParIvaColumn), Me.dt750_001.ParIvaColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.ParIvaColumn), Value, Me.dt750_001.ParIvaColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' TelefonoS and Fax are written as given, up to 14 characters each.
        ''' </summary>
        Public Property TelefonoS() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.TelefonoSColumn), Me.dt750_001.TelefonoSColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.TelefonoSColumn), Value, Me.dt750_001.TelefonoSColumn.ColumnName)
            End Set
        End Property

        Public Property Fax() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.FaxColumn), Me.dt750_001.FaxColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.FaxColumn), Value, Me.dt750_001.FaxColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Denom1 and Denom2 are written as given, up to 60 characters each.
        ''' </summary>
        Public Property Denom1() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.Denom1Column), Me.dt750_001.Denom1Column.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.Denom1Column), Value, Me.dt750_001.Denom1Column.ColumnName)
            End Set
        End Property

        Public Property Denom2() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.Denom2Column), Me.dt750_001.Denom2Column.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.Denom2Column), Value, Me.dt750_001.Denom2Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' EMail is written as given, up to 50 characters.
        ''' </summary>
        Public Property EMail() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.EMailColumn), Me.dt750_001.EMailColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.EMailColumn), Value, Me.dt750_001.EMailColumn.ColumnName)
            End Set
        End Property

        Public Property MMLeg() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.MMLegColumn), Me.dt750_001.MMLegColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.MMLegColumn), Value, Me.dt750_001.MMLegColumn.ColumnName)
            End Set
        End Property

        Public Property AALeg() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.AALegColumn), Me.dt750_001.AALegColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.AALegColumn), Value, Me.dt750_001.AALegColumn.ColumnName)
            End Set
        End Property

        Public Property CodComLeg() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.CodComLegColumn), Me.dt750_001.CodComLegColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.CodComLegColumn), Value, Me.dt750_001.CodComLegColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The ...Leg and ...Fis text properties are all written unchecked, so their column widths
        ''' (2, 4, 4, 28, 2, 30, 5) are their only bounds.
        ''' </summary>
        Public Property ComLeg() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.ComLegColumn), Me.dt750_001.ComLegColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.ComLegColumn), Value, Me.dt750_001.ComLegColumn.ColumnName)
            End Set
        End Property

        Public Property ProLeg() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.ProLegColumn), Me.dt750_001.ProLegColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.ProLegColumn), Value, Me.dt750_001.ProLegColumn.ColumnName)
            End Set
        End Property

        Public Property IndLeg() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.IndLegColumn), Me.dt750_001.IndLegColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.IndLegColumn), Value, Me.dt750_001.IndLegColumn.ColumnName)
            End Set
        End Property

        Public Property CapLeg() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.CapLegColumn), Me.dt750_001.CapLegColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.CapLegColumn), Value, Me.dt750_001.CapLegColumn.ColumnName)
            End Set
        End Property

        Public Property MMFis() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.MMFisColumn), Me.dt750_001.MMFisColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.MMFisColumn), Value, Me.dt750_001.MMFisColumn.ColumnName)
            End Set
        End Property

        Public Property AAFis() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.AAFisColumn), Me.dt750_001.AAFisColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.AAFisColumn), Value, Me.dt750_001.AAFisColumn.ColumnName)
            End Set
        End Property

        Public Property CodComFis() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.CodComFisColumn), Me.dt750_001.CodComFisColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.CodComFisColumn), Value, Me.dt750_001.CodComFisColumn.ColumnName)
            End Set
        End Property

        Public Property ComFis() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.ComFisColumn), Me.dt750_001.ComFisColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.ComFisColumn), Value, Me.dt750_001.ComFisColumn.ColumnName)
            End Set
        End Property

        Public Property ProFis() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.ProFisColumn), Me.dt750_001.ProFisColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.ProFisColumn), Value, Me.dt750_001.ProFisColumn.ColumnName)
            End Set
        End Property

        Public Property IndFis() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.IndFisColumn), Me.dt750_001.IndFisColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.IndFisColumn), Value, Me.dt750_001.IndFisColumn.ColumnName)
            End Set
        End Property

        Public Property CapFis() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.CapFisColumn), Me.dt750_001.CapFisColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.CapFisColumn), Value, Me.dt750_001.CapFisColumn.ColumnName)
            End Set
        End Property

        Public Property Natura() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.NaturaColumn), Me.dt750_001.NaturaColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                ' Natura is tested against "  |23|24|25|26|27|28|29|45|59|61": "26" is stored,
                ' while "30" shows the message box and leaves the cell unchanged. The list starts
                ' with two blanks, so a value of two blanks passes.
                Select Case CStr("  |23|24|25|26|27|28|29|45|59|61").Contains(Value.ToString)
                    Case True
                        MyBase.SetField(Me(Me.dt750_001.NaturaColumn), Value, Me.dt750_001.NaturaColumn.ColumnName)
                    Case Else
                        MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Natura della tabella 750_001", Value.ToString))
                End Select
            End Set
        End Property

        Public Property Situaz() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.SituazColumn), Me.dt750_001.SituazColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                ' Situaz is tested against "6|1|2|3|4|5|7|8". The order of codes does not matter
                ' to the test: "7" passes, while "9" shows the message box.
                Select Case CStr("6|1|2|3|4|5|7|8").Contains(Value.ToString)
                    Case True
                        MyBase.SetField(Me(Me.dt750_001.SituazColumn), Value, Me.dt750_001.SituazColumn.ColumnName)
                    Case Else
                        MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Situaz della tabella 750_001", Value.ToString))
                End Select
            End Set
        End Property

        ''' <summary>
        ''' FiscFus is written unchecked, up to 11 characters.
        ''' </summary>
        Public Property FiscFus() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.FiscFusColumn), Me.dt750_001.FiscFusColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.FiscFusColumn), Value, Me.dt750_001.FiscFusColumn.ColumnName)
            End Set
        End Property

        Public Property EveNat() As Short
            Get
                Return (MyBase.GetFieldShort(Me(Me.dt750_001.EveNatColumn), Me.dt750_001.EveNatColumn.ColumnName))
            End Get
            Set(ByVal Value As Short)
                ' EveNat admits 0, 1, 2 and 99. Setting 99 turns into "99" and is stored, while
                ' setting 3 shows the message and keeps the old value.
                Select Case CStr("0|1|2|99").Contains(Value.ToString)
                    Case True
                        MyBase.SetField(Me(Me.dt750_001.EveNatColumn), Value, Me.dt750_001.EveNatColumn.ColumnName)
                    Case Else
                        MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna EveNat della tabella 750_001", Value.ToString))
                End Select
            End Set
        End Property

        Public Property GrandiContr() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.GrandiContrColumn), Me.dt750_001.GrandiContrColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.GrandiContrColumn), Value, Me.dt750_001.GrandiContrColumn.ColumnName)
            End Set
        End Property

        Public Property CanoneRAI() As Short
            Get
                Return (MyBase.GetFieldShort(Me(Me.dt750_001.CanoneRAIColumn), Me.dt750_001.CanoneRAIColumn.ColumnName))
            End Get
            Set(ByVal Value As Short)
                ' CanoneRAI is tested against "0|1|2|3": 2 is stored, while 4 shows the message
                ' box. The check runs on Value.ToString, so -1 becomes "-1" and is rejected too.
                Select Case CStr("0|1|2|3").Contains(Value.ToString)
                    Case True
                        MyBase.SetField(Me(Me.dt750_001.CanoneRAIColumn), Value, Me.dt750_001.CanoneRAIColumn.ColumnName)
                    Case Else
                        MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna CanoneRAI della tabella 750_001", Value.ToString))
                End Select
            End Set
        End Property

        ''' <summary>
        ''' Codif and DesAt are written unchecked, within 6 and 46 characters.
        ''' </summary>
        Public Property Codif() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.CodifColumn), Me.dt750_001.CodifColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.CodifColumn), Value, Me.dt750_001.CodifColumn.ColumnName)
            End Set
        End Property

        Public Property DesAt() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.DesAtColumn), Me.dt750_001.DesAtColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.DesAtColumn), Value, Me.dt750_001.DesAtColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' CodAnaR and the DatVar/OraVar ...R properties that follow are text, written unchecked
        ''' within 12, 8 and 6 characters.
        ''' </summary>
        Public Property CodAnaR() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.CodAnaRColumn), Me.dt750_001.CodAnaRColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.CodAnaRColumn), Value, Me.dt750_001.CodAnaRColumn.ColumnName)
            End Set
        End Property

        Public Property DatVarCarR() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.DatVarCarRColumn), Me.dt750_001.DatVarCarRColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.DatVarCarRColumn), Value, Me.dt750_001.DatVarCarRColumn.ColumnName)
            End Set
        End Property

        Public Property OraVarCarR() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.OraVarCarRColumn), Me.dt750_001.OraVarCarRColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.OraVarCarRColumn), Value, Me.dt750_001.OraVarCarRColumn.ColumnName)
            End Set
        End Property

        Public Property DatVarAnaR() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.DatVarAnaRColumn), Me.dt750_001.DatVarAnaRColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.DatVarAnaRColumn), Value, Me.dt750_001.DatVarAnaRColumn.ColumnName)
            End Set
        End Property

        Public Property OraVarAnaR() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.OraVarAnaRColumn), Me.dt750_001.OraVarAnaRColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.OraVarAnaRColumn), Value, Me.dt750_001.OraVarAnaRColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' CodFisR accepts up to 16 characters, five more than CodFis.
        ''' </summary>
        Public Property CodFisR() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.CodFisRColumn), Me.dt750_001.CodFisRColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.CodFisRColumn), Value, Me.dt750_001.CodFisRColumn.ColumnName)
            End Set
        End Property

        Public Property CodAnaSocR() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.CodAnaSocRColumn), Me.dt750_001.CodAnaSocRColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.CodAnaSocRColumn), Value, Me.dt750_001.CodAnaSocRColumn.ColumnName)
            End Set
        End Property

        Public Property CodFisSocDic_IRAP() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.CodFisSocDic_IRAPColumn), Me.dt750_001.CodFisSocDic_IRAPColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.CodFisSocDic_IRAPColumn), Value, Me.dt750_001.CodFisSocDic_IRAPColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' CognomeR and NomeR are written as given, up to 20 characters each.
        ''' </summary>
        Public Property CognomeR() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.CognomeRColumn), Me.dt750_001.CognomeRColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.CognomeRColumn), Value, Me.dt750_001.CognomeRColumn.ColumnName)
            End Set
        End Property

        Public Property NomeR() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.NomeRColumn), Me.dt750_001.NomeRColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.NomeRColumn), Value, Me.dt750_001.NomeRColumn.ColumnName)
            End Set
        End Property

        Public Property SessoR() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.SessoRColumn), Me.dt750_001.SessoRColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                ' SessoR admits a blank, "M" or "F", while "X" shows the message and leaves the
                ' cell as it was. String.Contains compares ordinally, so lowercase "m" is rejected
                ' too.
                Select Case CStr(" |M|F").Contains(Value.ToString)
                    Case True
                        MyBase.SetField(Me(Me.dt750_001.SessoRColumn), Value, Me.dt750_001.SessoRColumn.ColumnName)
                    Case Else
                        MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna SessoR della tabella 750_001", Value.ToString))
                End Select
            End Set
        End Property

        ''' <summary>
        ''' DatNasR is text of up to 8 characters, written without conversion.
        ''' </summary>
        Public Property DatNasR() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.DatNasRColumn), Me.dt750_001.DatNasRColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.DatNasRColumn), Value, Me.dt750_001.DatNasRColumn.ColumnName)
            End Set
        End Property

        Public Property CodComNasR() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.CodComNasRColumn), Me.dt750_001.CodComNasRColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.CodComNasRColumn), Value, Me.dt750_001.CodComNasRColumn.ColumnName)
            End Set
        End Property

        Public Property ComNasR() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.ComNasRColumn), Me.dt750_001.ComNasRColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.ComNasRColumn), Value, Me.dt750_001.ComNasRColumn.ColumnName)
            End Set
        End Property

        Public Property ProNasR() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.ProNasRColumn), Me.dt750_001.ProNasRColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.ProNasRColumn), Value, Me.dt750_001.ProNasRColumn.ColumnName)
            End Set
        End Property

        Public Property CodCarR() As Short
            Get
                Return (MyBase.GetFieldShort(Me(Me.dt750_001.CodCarRColumn), Me.dt750_001.CodCarRColumn.ColumnName))
            End Get
            Set(ByVal Value As Short)
                ' CodCarR is tested against "0|1|2|3|5|6|7|8|9", which leaves out 4: setting 5
                ' stores it, while setting 4 shows the message.
                Select Case CStr("0|1|2|3|5|6|7|8|9").Contains(Value.ToString)
                    Case True
                        MyBase.SetField(Me(Me.dt750_001.CodCarRColumn), Value, Me.dt750_001.CodCarRColumn.ColumnName)
                    Case Else
                        MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna CodCarR della tabella 750_001", Value.ToString))
                End Select
            End Set
        End Property

        ''' <summary>
        ''' DatCarR and TelefonoR are written unchecked, within 8 and 14 characters.
        ''' </summary>
        Public Property DatCarR() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.DatCarRColumn), Me.dt750_001.DatCarRColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.DatCarRColumn), Value, Me.dt750_001.DatCarRColumn.ColumnName)
            End Set
        End Property

        Public Property TelefonoR() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.TelefonoRColumn), Me.dt750_001.TelefonoRColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.TelefonoRColumn), Value, Me.dt750_001.TelefonoRColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' RifConv writes any Short, unlike CodCarR and EveNat, which gate their values.
        ''' </summary>
        Public Property RifConv() As Short
            Get
                Return (MyBase.GetFieldShort(Me(Me.dt750_001.RifConvColumn), Me.dt750_001.RifConvColumn.ColumnName))
            End Get
            Set(ByVal Value As Short)
                MyBase.SetField(Me(Me.dt750_001.RifConvColumn), Value, Me.dt750_001.RifConvColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' NonInviareMail, like the Mail... flags after it, is written without checking its one
        ''' character.
        ''' </summary>
        Public Property NonInviareMail() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.NonInviareMailColumn), Me.dt750_001.NonInviareMailColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.NonInviareMailColumn), Value, Me.dt750_001.NonInviareMailColumn.ColumnName)
            End Set
        End Property

        Public Property MailInviataLaser() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.MailInviataLaserColumn), Me.dt750_001.MailInviataLaserColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.MailInviataLaserColumn), Value, Me.dt750_001.MailInviataLaserColumn.ColumnName)
            End Set
        End Property

        Public Property MailInviataImpTel() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.MailInviataImpTelColumn), Me.dt750_001.MailInviataImpTelColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.MailInviataImpTelColumn), Value, Me.dt750_001.MailInviataImpTelColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' CodReg_Irap and DesReg_Irap are written unchecked, within 2 and 40 characters.
        ''' </summary>
        Public Property CodReg_Irap() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.CodReg_IrapColumn), Me.dt750_001.CodReg_IrapColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.CodReg_IrapColumn), Value, Me.dt750_001.CodReg_IrapColumn.ColumnName)
            End Set
        End Property

        Public Property DesReg_Irap() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.DesReg_IrapColumn), Me.dt750_001.DesReg_IrapColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.DesReg_IrapColumn), Value, Me.dt750_001.DesReg_IrapColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The IRAP date properties are 8-character text written as given. NoTerm_IRAP after them
        ''' takes 1 character.
        ''' </summary>
        Public Property DatIniProc_IRAP() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.DatIniProc_IRAPColumn), Me.dt750_001.DatIniProc_IRAPColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.DatIniProc_IRAPColumn), Value, Me.dt750_001.DatIniProc_IRAPColumn.ColumnName)
            End Set
        End Property

        Public Property DatFinProc_IRAP() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.DatFinProc_IRAPColumn), Me.dt750_001.DatFinProc_IRAPColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.DatFinProc_IRAPColumn), Value, Me.dt750_001.DatFinProc_IRAPColumn.ColumnName)
            End Set
        End Property

        Public Property NoTerm_IRAP() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.NoTerm_IRAPColumn), Me.dt750_001.NoTerm_IRAPColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.NoTerm_IRAPColumn), Value, Me.dt750_001.NoTerm_IRAPColumn.ColumnName)
            End Set
        End Property

        Public Property MailInviataIrap() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.MailInviataIrapColumn), Me.dt750_001.MailInviataIrapColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.MailInviataIrapColumn), Value, Me.dt750_001.MailInviataIrapColumn.ColumnName)
            End Set
        End Property

        Public Property MailImpTelIrap() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.MailImpTelIrapColumn), Me.dt750_001.MailImpTelIrapColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.MailImpTelIrapColumn), Value, Me.dt750_001.MailImpTelIrapColumn.ColumnName)
            End Set
        End Property

        Public Property MailInviataSaldoAcc() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.MailInviataSaldoAccColumn), Me.dt750_001.MailInviataSaldoAccColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.MailInviataSaldoAccColumn), Value, Me.dt750_001.MailInviataSaldoAccColumn.ColumnName)
            End Set
        End Property

        Public Property MailInviataIIAcc() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.MailInviataIIAccColumn), Me.dt750_001.MailInviataIIAccColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.MailInviataIIAccColumn), Value, Me.dt750_001.MailInviataIIAccColumn.ColumnName)
            End Set
        End Property

        Public Property MailInviataCirc() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.MailInviataCircColumn), Me.dt750_001.MailInviataCircColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.MailInviataCircColumn), Value, Me.dt750_001.MailInviataCircColumn.ColumnName)
            End Set
        End Property

        Public Property MailInviataVers() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.MailInviataVersColumn), Me.dt750_001.MailInviataVersColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.MailInviataVersColumn), Value, Me.dt750_001.MailInviataVersColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' ForzaQuadro and CollImmobiliDis are written unchecked, one character each.
        ''' </summary>
        Public Property ForzaQuadro() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.ForzaQuadroColumn), Me.dt750_001.ForzaQuadroColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.ForzaQuadroColumn), Value, Me.dt750_001.ForzaQuadroColumn.ColumnName)
            End Set
        End Property

        Public Property CollImmobiliDis() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.CollImmobiliDisColumn), Me.dt750_001.CollImmobiliDisColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.CollImmobiliDisColumn), Value, Me.dt750_001.CollImmobiliDisColumn.ColumnName)
            End Set
        End Property

        Public Property VariazioneCodFis() As Short
            Get
                Return (MyBase.GetFieldShort(Me(Me.dt750_001.VariazioneCodFisColumn), Me.dt750_001.VariazioneCodFisColumn.ColumnName))
            End Get
            Set(ByVal Value As Short)
                ' VariazioneCodFis admits 0 and 1: 1 is stored, while 2 shows the message box and
                ' is not written.
                Select Case CStr("0|1").Contains(Value.ToString)
                    Case True
                        MyBase.SetField(Me(Me.dt750_001.VariazioneCodFisColumn), Value, Me.dt750_001.VariazioneCodFisColumn.ColumnName)
                    Case Else
                        MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna VariazioneCodFis della tabella 750_001", Value.ToString))
                End Select
            End Set
        End Property

        Public Property StatoPost() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.StatoPostColumn), Me.dt750_001.StatoPostColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                ' StatoPost shares Stato's list " |1|2|3|4": "4" is stored, while "9" is rejected
                ' with the message box.
                Select Case CStr(" |1|2|3|4").Contains(Value.ToString)
                    Case True
                        MyBase.SetField(Me(Me.dt750_001.StatoPostColumn), Value, Me.dt750_001.StatoPostColumn.ColumnName)
                    Case Else
                        MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna StatoPost della tabella 750_001", Value.ToString))
                End Select
            End Set
        End Property

        ''' <summary>
        ''' DatEffGiu and DatCarRPrec are 8-character text, written without conversion.
        ''' </summary>
        Public Property DatEffGiu() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.DatEffGiuColumn), Me.dt750_001.DatEffGiuColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.DatEffGiuColumn), Value, Me.dt750_001.DatEffGiuColumn.ColumnName)
            End Set
        End Property

        Public Property DatCarRPrec() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.DatCarRPrecColumn), Me.dt750_001.DatCarRPrecColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.DatCarRPrecColumn), Value, Me.dt750_001.DatCarRPrecColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' StatoTelDich and StatoTelDichIrap write any Short without a list, unlike StatoPost.
        ''' </summary>
        Public Property StatoTelDich() As Short
            Get
                Return (MyBase.GetFieldShort(Me(Me.dt750_001.StatoTelDichColumn), Me.dt750_001.StatoTelDichColumn.ColumnName))
            End Get
            Set(ByVal Value As Short)
                MyBase.SetField(Me(Me.dt750_001.StatoTelDichColumn), Value, Me.dt750_001.StatoTelDichColumn.ColumnName)
            End Set
        End Property

        Public Property StatoTelDichIrap() As Short
            Get
                Return (MyBase.GetFieldShort(Me(Me.dt750_001.StatoTelDichIrapColumn), Me.dt750_001.StatoTelDichIrapColumn.ColumnName))
            End Get
            Set(ByVal Value As Short)
                MyBase.SetField(Me(Me.dt750_001.StatoTelDichIrapColumn), Value, Me.dt750_001.StatoTelDichIrapColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' ImpresaSociale and Art32Quater are written unchecked, one character each.
        ''' </summary>
        Public Property ImpresaSociale() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.ImpresaSocialeColumn), Me.dt750_001.ImpresaSocialeColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.ImpresaSocialeColumn), Value, Me.dt750_001.ImpresaSocialeColumn.ColumnName)
            End Set
        End Property

        Public Property Art32Quater() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.Art32QuaterColumn), Me.dt750_001.Art32QuaterColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.Art32QuaterColumn), Value, Me.dt750_001.Art32QuaterColumn.ColumnName)
            End Set
        End Property

        Public Property MailInviataVer() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.MailInviataVerColumn), Me.dt750_001.MailInviataVerColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.MailInviataVerColumn), Value, Me.dt750_001.MailInviataVerColumn.ColumnName)
            End Set
        End Property

        Public Property MailInviataRiep() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.MailInviataRiepColumn), Me.dt750_001.MailInviataRiepColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.MailInviataRiepColumn), Value, Me.dt750_001.MailInviataRiepColumn.ColumnName)
            End Set
        End Property

        Public Property MailInvVersamenti() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.MailInvVersamentiColumn), Me.dt750_001.MailInvVersamentiColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.MailInvVersamentiColumn), Value, Me.dt750_001.MailInvVersamentiColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' CodCafCassFisc is written unchecked, up to 3 characters.
        ''' </summary>
        Public Property CodCafCassFisc() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.CodCafCassFiscColumn), Me.dt750_001.CodCafCassFiscColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.CodCafCassFiscColumn), Value, Me.dt750_001.CodCafCassFiscColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The four StatoOTP... properties write any Short, with no list check.
        ''' </summary>
        Public Property StatoOTPImpTelRedd() As Short
            Get
                Return (MyBase.GetFieldShort(Me(Me.dt750_001.StatoOTPImpTelReddColumn), Me.dt750_001.StatoOTPImpTelReddColumn.ColumnName))
            End Get
            Set(ByVal Value As Short)
                MyBase.SetField(Me(Me.dt750_001.StatoOTPImpTelReddColumn), Value, Me.dt750_001.StatoOTPImpTelReddColumn.ColumnName)
            End Set
        End Property

        Public Property StatoOTPImpTelIrap() As Short
            Get
                Return (MyBase.GetFieldShort(Me(Me.dt750_001.StatoOTPImpTelIrapColumn), Me.dt750_001.StatoOTPImpTelIrapColumn.ColumnName))
            End Get
            Set(ByVal Value As Short)
                MyBase.SetField(Me(Me.dt750_001.StatoOTPImpTelIrapColumn), Value, Me.dt750_001.StatoOTPImpTelIrapColumn.ColumnName)
            End Set
        End Property

        Public Property StatoOTPImpTelRipUt() As Short
            Get
                Return (MyBase.GetFieldShort(Me(Me.dt750_001.StatoOTPImpTelRipUtColumn), Me.dt750_001.StatoOTPImpTelRipUtColumn.ColumnName))
            End Get
            Set(ByVal Value As Short)
                MyBase.SetField(Me(Me.dt750_001.StatoOTPImpTelRipUtColumn), Value, Me.dt750_001.StatoOTPImpTelRipUtColumn.ColumnName)
            End Set
        End Property

        Public Property StatoOTPCreOn() As Short
            Get
                Return (MyBase.GetFieldShort(Me(Me.dt750_001.StatoOTPCreOnColumn), Me.dt750_001.StatoOTPCreOnColumn.ColumnName))
            End Get
            Set(ByVal Value As Short)
                MyBase.SetField(Me(Me.dt750_001.StatoOTPCreOnColumn), Value, Me.dt750_001.StatoOTPCreOnColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Sys_NumArc is the second key column. A new value reaching a row in the table re-runs the
        ''' key check, and more than 3 characters is refused by the column's MaxLength.
        ''' </summary>
        Public Property Sys_NumArc() As String
            Get
                Return (MyBase.GetFieldString(Me(Me.dt750_001.Sys_NumArcColumn), Me.dt750_001.Sys_NumArcColumn.ColumnName))
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_001.Sys_NumArcColumn), Value, Me.dt750_001.Sys_NumArcColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Sys_Identity is the only Integer property, read through GetFieldInt. The table already
        ''' numbers it on row creation, and setting it here passes a value for that auto-numbered
        ''' column to SetField.
        ''' </summary>
        Public Property Sys_Identity() As Integer
            Get
                Return (MyBase.GetFieldInt(Me(Me.dt750_001.Sys_IdentityColumn), Me.dt750_001.Sys_IdentityColumn.ColumnName))
            End Get
            Set(ByVal Value As Integer)
                MyBase.SetField(Me(Me.dt750_001.Sys_IdentityColumn), Value, Me.dt750_001.Sys_IdentityColumn.ColumnName)
            End Set
        End Property


    End Class

End Class
