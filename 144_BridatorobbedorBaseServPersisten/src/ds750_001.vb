' Defines a typed data set that holds one table, "750_001", with a typed table class and a typed
' row class nested inside it. The set gets its table in one of two ways: InitClass builds it from
' code, or the deserialization constructor rebuilds it from a stored XML schema through Merge. In
' both cases the set's dt750_001 field and the table's column fields must end up pointing at the
' live objects in Tables, and InitVars does that rebinding. The table declares typed columns with
' length limits, an auto-numbered Sys_Identity, and one unique key on KeyDic and Sys_NumArc that
' is also the primary key searched by FindByKey. Each row property reaches its value through those
' cached column fields and the base helpers, and some setters first test the value against a fixed
' list of codes, so the columns must be created and bound before any typed row is read or written.
Imports Bridator.Framework.Base.Serv_DefBase


''' <summary>
''' Serializable works together with the protected (info, context) constructor below, which runtime
''' serialization calls to rebuild the set from the "XmlSchema" entry and the data read by
''' GetSerializationData. DebuggerStepThrough makes the debugger step over the members of this class
''' instead of into them, so a step during debugging lands in the calling code.
''' </summary>
<Serializable(), _
 System.Diagnostics.DebuggerStepThrough()> _
Public Class ds750_001
    Inherits DataSetBase

    
    ''' <summary>
    ''' Cached reference to the single typed table, so the _750_001 property needs no lookup by
    ''' name. Only InitClass and InitVars assign it, and it must be the same object as
    ''' Tables("750_001"). If the table in Tables is ever replaced by other code, InitVars has to
    ''' run again; otherwise this field keeps pointing at the old table and typed access goes to the
    ''' wrong object.
    ''' </summary>
    Private dt750_001 As _750_001DataTable
    

    

    ''' <summary>
    ''' Builds a set that is ready to use. After the base constructor, InitClass creates the table
    ''' with all of its columns and its key. So the _750_001 property, FindByKey and every typed row
    ''' property work as soon as the constructor returns, with no further set-up call.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.InitClass()
    End Sub

    
    ''' <summary>
    ''' Called by runtime serialization to rebuild a set from a SerializationInfo. It takes one of
    ''' two paths. With a stored schema string, it rebuilds the table from that schema. Without one,
    ''' it builds the table from code as the public constructor does. On both paths
    ''' GetSerializationData then reads the stored data, so whatever tables the chosen branch
    ''' creates are the ones that can receive rows.
    ''' </summary>
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        ' SerializationInfo.GetValue raises SerializationException when no "XmlSchema" entry
        ' exists at all. An entry that is present but holds Nothing does not raise; it sends
        ' control to the Else branch, which builds the table from code.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
        If Not (strSchema Is Nothing) Then
            ' A temporary set is used only to parse the schema. Its tables, columns and
            ' constraints are then merged into this instance, and the temporary set is not kept
            ' after the constructor ends.
            Dim ds As System.Data.DataSet = New System.Data.DataSet()
            ' ReadXmlSchema reads structure only and never rows, so after this line the temporary
            ' set has tables and columns but no data. The schema is parsed in memory: the string
            ' goes through a StringReader wrapped in an XmlTextReader, with no file involved.
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            ' The typed table is added before the Merge on purpose. Bridator constructor takes only the
            ' table name and creates no columns, so here it is an empty shell. Merge with
            ' MissingSchemaAction.Add then finds a table with the same name and adds the schema's
            ' columns and constraints into this typed instance. If the Merge ran first, it would
            ' create a plain DataTable named "750_001". Adding the typed table afterwards would
            ' then clash with it, and InitVars could not cast it. When the schema has no "750_001"
            ' table, nothing is added and the _750_001 property stays Nothing.
            If (Not (ds.Tables("750_001")) Is Nothing) Then Me.Tables.Add(New _750_001DataTable(ds.Tables("750_001")))
            ' The name comes from the stored schema rather than from the default in InitClass. A
            ' set whose DataSetName was changed before serialization therefore keeps that changed
            ' name after the round trip.
            Me.DataSetName = ds.DataSetName
            ' The constraint setting is taken from the serialized schema before the Merge. The
            ' rebuilt data set then checks bridator rows the way the serialized one did, not by the
            ' default of this class.
            Me.EnforceConstraints = ds.EnforceConstraints
            ' The source set holds schema and no rows, so this Merge moves structure only. With
            ' preserveChanges False and MissingSchemaAction.Add, columns and constraints land in
            ' the typed table added above. Any other table in the schema is added to Tables as a
            ' plain DataTable, which the typed members of this class never reach.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' This call must follow the Merge. Before it, the typed table has no columns, so
            ' InitVars would bind every column field to Nothing. After it, InitVars points
            ' dt750_001 and each column field at the merged objects, and the row properties work.
            Me.InitVars()
        Else
            ' No schema was stored, so the table is built from code exactly as in the public
            ' constructor. The set then has the default name and EnforceConstraints True, whatever
            ' settings the serialized set had.
            Me.InitClass()
        End If
        ' Runs on both paths, after the table exists. It reads the serialized data into the tables
        ' already present in Tables, so it can fill only what the branch above has created.
        Me.GetSerializationData(info, context)
    End Sub

    
    ''' <summary>
    ''' Reads the typed reference again from the Tables collection by name, then lets the table
    ''' rebind bridator own column fields. DataTableCollection returns Nothing for a missing name; the
    ''' table step is then skipped and _750_001 returns Nothing. A table with that name that is not
    ''' a _750_001DataTable makes the CType raise InvalidCastException.
    ''' </summary>
    Friend Overloads Sub InitVars()
        dt750_001 = CType(Me.Tables("750_001"), _750_001DataTable)
        If (Not (dt750_001) Is Nothing) Then dt750_001.InitVars()
    End Sub

    
    ''' <summary>
    ''' Builds the structure from code. The table's own constructor runs the table's InitClass, so
    ''' by the time the table is added here, all columns and the unique key already exist and its
    ''' column fields are bound. That is why this path needs no InitVars call, unlike
    ''' deserialization and Clone.
    ''' </summary>
    Private Sub InitClass()
        ' This default name applies only to sets built from code. The deserialization path
        ' replaces it with the name stored in the schema.
        Me.DataSetName = "ds750_001"
        ' With EnforceConstraints True, the unique key on KeyDic and Sys_NumArc and the non-null
        ' rule of those key columns are checked as each row is added or changed. Violations are
        ' reported immediately rather than deferred to a later point when constraints are switched
        ' back on.
        Me.EnforceConstraints = True

        ' The field and the Tables entry are the same object. Adding the table to Tables is what
        ' makes it reachable by name for InitVars, by type for GetTabellaByType, and by
        ' GetSerializationData on a later round trip.
        dt750_001 = New _750_001DataTable()
        Me.Tables.Add(dt750_001)
    End Sub

    
    ''' <summary>
    ''' Returning False keeps the Tables collection out of property serialization. This class
    ''' creates bridator table itself, either in InitClass or from the serialized schema.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    
    ''' <summary>
    ''' Keeps the Relations collection out of property serialization in the same way as
    ''' ShouldSerializeTables. The set defines no relations of its own, so nothing in that
    ''' collection needs writing.
    ''' </summary>
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Scans Tables in order and returns the first table whose runtime type is exactly objtype. The
    ''' test is Object.Equals on Type objects, so a table of a class derived from objtype does not
    ''' match. Example: GetType(ds750_001._750_001DataTable) returns the table built by InitClass,
    ''' while GetType(DataTableBase) returns Nothing, because no table created here is exactly of
    ''' that base type.
    ''' </summary>
    Public Function GetTabellaByType(ByVal objtype As System.Type) As DataTableBase
        For Each t As System.Data.DataTable In Me.Tables
            If Object.Equals(t.GetType, objtype) Then Return t
        Next
        ' Reached when the loop ends without a match, which includes a set whose Tables collection
        ' is empty.
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns the cached field rather than looking the table up in Tables, so its value reflects
    ''' the last InitClass or InitVars call. Callers reach the typed column properties, the row
    ''' factory, FindByKey and Count through it.
    ''' </summary>
    Public ReadOnly Property _750_001() As _750_001DataTable
        Get
            Return dt750_001
        End Get
    End Property

    ''' <summary>
    ''' Clones structure only, as DataSet.Clone does: tables, columns and constraints are copied and
    ''' rows are not. The base result is of this class and is cast back to it. InitVars then binds
    ''' the clone's field and its table's column fields to the clone's own objects, so typed access
    ''' on the clone does not reach the original set's table or columns.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As ds750_001 = CType(MyBase.Clone, ds750_001)
        cln.InitVars()
        Return cln
    End Function
    

    ''' <summary>
    ''' Typed table for "750_001". Its column fields are bound in one of two ways: InitClass creates
    ''' and adds the columns, or InitVars looks them up by name after something else, such as a
    ''' Merge or a base Clone, has put them there. The row class reads and writes every value
    ''' through these fields. Implementing IEnumerable lets For Each walk the rows directly.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> Public Class _750_001DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Each dc field caches one column of this table under the name used in InitClass and
        ''' InitVars. A field is Nothing until one of those has run, and also after InitVars if the
        ''' column is missing from the table. The matching ...Column property then returns Nothing,
        ''' and the row property that uses it raises an exception when read or written.
        ''' </summary>
        Private dcFLAG As System.Data.DataColumn
        Private dcDatVar As System.Data.DataColumn
        Private dcOraVar As System.Data.DataColumn
        Private dcFlagEdit As System.Data.DataColumn
        Private dcKeyDic As System.Data.DataColumn
        Private dcKeyRagSoc As System.Data.DataColumn
        Private dcKeyCodFis As System.Data.DataColumn
        Private dcSubIns As System.Data.DataColumn
        Private dcC_CodReg As System.Data.DataColumn
        Private dcC_CodPro As System.Data.DataColumn
        Private dcC_CodCom As System.Data.DataColumn
        Private dcC_CodZon As System.Data.DataColumn
        Private dcKEYCAF As System.Data.DataColumn
        Private dcPrgForn As System.Data.DataColumn
        Private dcScaForn As System.Data.DataColumn
        Private dcCodAnag As System.Data.DataColumn
        Private dcTipoDich As System.Data.DataColumn
        Private dcStato As System.Data.DataColumn
        Private dcTipoDich_IRAP As System.Data.DataColumn
        Private dcKEYCAF_IRAP As System.Data.DataColumn
        Private dcPrgForn_IRAP As System.Data.DataColumn
        Private dcScaForn_IRAP As System.Data.DataColumn
        Private dcPrgTipoDichRed As System.Data.DataColumn
        Private dcReddIrap As System.Data.DataColumn
        Private dcPrgTipoDichIrap As System.Data.DataColumn
        Private dcTipoDichSemp770 As System.Data.DataColumn
        Private dcCorrIntParz770 As System.Data.DataColumn
        Private dcTipoDichCNM As System.Data.DataColumn
        Private dcIniPer As System.Data.DataColumn
        Private dcFinPer As System.Data.DataColumn
        Private dcSimulazione As System.Data.DataColumn
        Private dcPrgTipoDichCNM As System.Data.DataColumn
        Private dcCodFis As System.Data.DataColumn
        Private dcParIva As System.Data.DataColumn
        Private dcTelefonoS As System.Data.DataColumn
        Private dcFax As System.Data.DataColumn
        Private dcDenom1 As System.Data.DataColumn
        Private dcDenom2 As System.Data.DataColumn
        Private dcEMail As System.Data.DataColumn
        Private dcMMLeg As System.Data.DataColumn
        Private dcAALeg As System.Data.DataColumn
        Private dcCodComLeg As System.Data.DataColumn
        Private dcComLeg As System.Data.DataColumn
        Private dcProLeg As System.Data.DataColumn
        Private dcIndLeg As System.Data.DataColumn
        Private dcCapLeg As System.Data.DataColumn
        Private dcMMFis As System.Data.DataColumn
        Private dcAAFis As System.Data.DataColumn
        Private dcCodComFis As System.Data.DataColumn
        Private dcComFis As System.Data.DataColumn
        Private dcProFis As System.Data.DataColumn
        Private dcIndFis As System.Data.DataColumn
        Private dcCapFis As System.Data.DataColumn
        Private dcNatura As System.Data.DataColumn
        Private dcSituaz As System.Data.DataColumn
        Private dcFiscFus As System.Data.DataColumn
        Private dcEveNat As System.Data.DataColumn
        Private dcGrandiContr As System.Data.DataColumn
        Private dcCanoneRAI As System.Data.DataColumn
        Private dcCodif As System.Data.DataColumn
        Private dcDesAt As System.Data.DataColumn
        Private dcCodAnaR As System.Data.DataColumn
        Private dcDatVarCarR As System.Data.DataColumn
        Private dcOraVarCarR As System.Data.DataColumn
        Private dcDatVarAnaR As System.Data.DataColumn
        Private dcOraVarAnaR As System.Data.DataColumn
        Private dcCodFisR As System.Data.DataColumn
        Private dcCodAnaSocR As System.Data.DataColumn
        Private dcCodFisSocDic_IRAP As System.Data.DataColumn
        Private dcCognomeR As System.Data.DataColumn
        Private dcNomeR As System.Data.DataColumn
        Private dcSessoR As System.Data.DataColumn
        Private dcDatNasR As System.Data.DataColumn
        Private dcCodComNasR As System.Data.DataColumn
        Private dcComNasR As System.Data.DataColumn
        Private dcProNasR As System.Data.DataColumn
        Private dcCodCarR As System.Data.DataColumn
        Private dcDatCarR As System.Data.DataColumn
        Private dcTelefonoR As System.Data.DataColumn
        Private dcRifConv As System.Data.DataColumn
        Private dcNonInviareMail As System.Data.DataColumn
        Private dcMailInviataLaser As System.Data.DataColumn
        Private dcMailInviataImpTel As System.Data.DataColumn
        Private dcCodReg_Irap As System.Data.DataColumn
        Private dcDesReg_Irap As System.Data.DataColumn
        Private dcDatIniProc_IRAP As System.Data.DataColumn
        Private dcDatFinProc_IRAP As System.Data.DataColumn
        Private dcNoTerm_IRAP As System.Data.DataColumn
        Private dcMailInviataIrap As System.Data.DataColumn
        Private dcMailImpTelIrap As System.Data.DataColumn
        Private dcMailInviataSaldoAcc As System.Data.DataColumn
        Private dcMailInviataIIAcc As System.Data.DataColumn
        Private dcMailInviataCirc As System.Data.DataColumn
        Private dcMailInviataVers As System.Data.DataColumn
        Private dcForzaQuadro As System.Data.DataColumn
        Private dcCollImmobiliDis As System.Data.DataColumn
        Private dcVariazioneCodFis As System.Data.DataColumn
        Private dcStatoPost As System.Data.DataColumn
        Private dcDatEffGiu As System.Data.DataColumn
        Private dcDatCarRPrec As System.Data.DataColumn
        Private dcStatoTelDich As System.Data.DataColumn
        Private dcStatoTelDichIrap As System.Data.DataColumn
        Private dcImpresaSociale As System.Data.DataColumn
        Private dcArt32Quater As System.Data.DataColumn
        Private dcMailInviataVer As System.Data.DataColumn
        Private dcMailInviataRiep As System.Data.DataColumn
        Private dcMailInvVersamenti As System.Data.DataColumn
        Private dcCodCafCassFisc As System.Data.DataColumn
        Private dcStatoOTPImpTelRedd As System.Data.DataColumn
        Private dcStatoOTPImpTelIrap As System.Data.DataColumn
        Private dcStatoOTPImpTelRipUt As System.Data.DataColumn
        Private dcStatoOTPCreOn As System.Data.DataColumn
        Private dcDatCesxPartSoci As System.Data.DataColumn
        Private dcImmSeqEse As System.Data.DataColumn
        ''' <summary>
        ''' Second column of the unique key, paired with dcKeyDic. FindByKey expects its value as
        ''' the second argument.
        ''' </summary>
        Private dcSys_NumArc As System.Data.DataColumn
        ''' <summary>
        ''' Auto-numbered column. Every row gets its number when it is created, so callers do not
        ''' supply a value.
        ''' </summary>
        Private dcSys_Identity As System.Data.DataColumn
        ''' <summary>
        ''' Friend, so only code in this assembly creates the table; ds750_001.InitClass calls it.
        ''' InitClass runs before the five base settings are assigned, so the columns and the key
        ''' exist first, and nothing in InitClass can depend on those settings.
        ''' </summary>
        Friend Sub New()
            ' The name must stay "750_001". ds750_001.InitVars and the deserialization constructor
            ' look the table up by exactly this name. With any other name those lookups return
            ' Nothing, and _750_001 would be Nothing after a round trip.
            MyBase.New("750_001")
            InitClass()
            ' These assignments go to members declared in DataTableBase. The same five values
            ' appear in the other constructor.
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' Used by the deserialization constructor. Only the name of the given table is taken; bridator
        ''' columns are not copied. This instance therefore has no columns, and every dc field is
        ''' Nothing, until the data set's Merge adds the columns and InitVars runs. The five
        ''' settings below repeat those of the other constructor and must be kept identical to them.
        ''' </summary>
        Friend Sub New(ByVal table As System.Data.DataTable)
            ' table.TableName is read immediately, so the argument must not be Nothing; the
            ' deserialization constructor tests for that before calling. Only the name is read,
            ' and the table passed in is neither kept nor changed here.
            MyBase.New(table.TableName)
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"

        End Sub

        ''' <summary>
        ''' Rebinds every column field by name after the columns were put in place from outside.
        ''' DataColumnCollection returns Nothing for a name it lacks, so a missing column leaves its
        ''' field Nothing without any error here; the failure appears only when the matching row
        ''' property is used. Every name here must match the one in InitClass. Adding a column means
        ''' adding it to both methods, to the fields, to the ...Column properties and to the row
        ''' class.
        ''' </summary>
        Friend Sub InitVars()

            ' Each lookup is independent of the others, so the order of these lines has no effect
            ' on the result. It follows InitClass only for readability.
            dcFLAG = MyBase.Columns("FLAG")
            dcDatVar = MyBase.Columns("DatVar")
            dcOraVar = MyBase.Columns("OraVar")
            dcFlagEdit = MyBase.Columns("FlagEdit")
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
            dcDatCesxPartSoci = MyBase.Columns("DatCesxPartSoci")
            dcImmSeqEse = MyBase.Columns("ImmSeqEse")
            dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            dcSys_Identity = MyBase.Columns("Sys_Identity")
        End Sub

        ''' <summary>
        ''' Creates every column in a fixed order, adds it, and then adds the unique key. The order
        ''' of the Columns.Add calls sets each column's Ordinal, so ItemArray positions and anything
        ''' that reads columns by index follow this order. Every column is built with no expression,
        ''' so none is computed. Each uses MappingType.Element, so XML output writes each value as a
        ''' child element of the row rather than as an attribute.
        ''' </summary>
        Private Sub InitClass()

            ' FLAG and the other one-character string columns accept at most one character.
            ' MaxLength is enforced when a value reaches the column: "AB" is refused with an
            ' ArgumentException, while "A", an empty string and DBNull all pass.
            dcFLAG = New System.Data.DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcFLAG.MaxLength = 1
            MyBase.Columns.Add(dcFLAG)

            ' DatVar allows six characters and OraVar, next, four. Both store plain text, so the
            ' column itself checks only the length and not the content.
            dcDatVar = New System.Data.DataColumn("DatVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatVar.MaxLength = 6
            MyBase.Columns.Add(dcDatVar)

            dcOraVar = New System.Data.DataColumn("OraVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVar.MaxLength = 4
            MyBase.Columns.Add(dcOraVar)

            dcFlagEdit = New System.Data.DataColumn("FlagEdit", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcFlagEdit.MaxLength = 1
            MyBase.Columns.Add(dcFlagEdit)

            ' KeyDic is the first column of the enforced key. Together with Sys_NumArc it forms
            ' the unique constraint added at the end, which is also the table's primary key. Its
            ' four-character limit therefore bounds every KeyDic value that FindByKey can find:
            ' searching for a five-character value always returns Nothing.
            dcKeyDic = New System.Data.DataColumn("KeyDic", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcKeyDic.MaxLength = 4
            ' The "PK" entry in ExtendedProperties is only a tag stored with the column. ADO.NET
            ' attaches no key or constraint behavior to it, and it does not add the column to
            ' PrimaryKey. Many columns below carry the same tag, while the enforced key holds only
            ' KeyDic and Sys_NumArc, and Sys_NumArc carries no tag at all.
            dcKeyDic.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcKeyDic)

            ' KeyRagSoc, and KeyCodFis after it, are tagged "PK" but are not in the enforced key.
            ' Two rows may therefore share their values without any error; uniqueness is checked
            ' only on the pair KeyDic and Sys_NumArc.
            dcKeyRagSoc = New System.Data.DataColumn("KeyRagSoc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcKeyRagSoc.MaxLength = 40
            dcKeyRagSoc.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcKeyRagSoc)

            dcKeyCodFis = New System.Data.DataColumn("KeyCodFis", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcKeyCodFis.MaxLength = 17
            dcKeyCodFis.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcKeyCodFis)

            ' SubIns holds one character and is untagged; its row setter passes any value on
            ' without a list check.
            dcSubIns = New System.Data.DataColumn("SubIns", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSubIns.MaxLength = 1
            MyBase.Columns.Add(dcSubIns)

            ' The four C_ columns allow one, two, four and eight characters in turn. Each is
            ' tagged, and none has a list of allowed values in its row setter, so only MaxLength
            ' limits them.
            dcC_CodReg = New System.Data.DataColumn("C_CodReg", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcC_CodReg.MaxLength = 1
            dcC_CodReg.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcC_CodReg)

            dcC_CodPro = New System.Data.DataColumn("C_CodPro", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcC_CodPro.MaxLength = 2
            dcC_CodPro.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcC_CodPro)

            dcC_CodCom = New System.Data.DataColumn("C_CodCom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcC_CodCom.MaxLength = 4
            dcC_CodCom.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcC_CodCom)

            dcC_CodZon = New System.Data.DataColumn("C_CodZon", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcC_CodZon.MaxLength = 8
            dcC_CodZon.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcC_CodZon)

            ' KEYCAF and PrgForn share a three-character limit, as do their _IRAP counterparts
            ' further down. Values copied between each pair therefore always fit.
            dcKEYCAF = New System.Data.DataColumn("KEYCAF", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcKEYCAF.MaxLength = 3
            dcKEYCAF.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcKEYCAF)

            dcPrgForn = New System.Data.DataColumn("PrgForn", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcPrgForn.MaxLength = 3
            dcPrgForn.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcPrgForn)

            ' ScaForn holds one character and carries no tag, unlike the columns on either side of
            ' it.
            dcScaForn = New System.Data.DataColumn("ScaForn", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcScaForn.MaxLength = 1
            MyBase.Columns.Add(dcScaForn)

            ' CodAnag allows twelve characters, the same limit as CodAnaR and CodAnaSocR further
            ' down. A value copied between these three columns always fits.
            dcCodAnag = New System.Data.DataColumn("CodAnag", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodAnag.MaxLength = 12
            dcCodAnag.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcCodAnag)

            ' TipoDich is Int16 and has no MaxLength. Bridator row property limits it further to the
            ' values listed in that setter.
            dcTipoDich = New System.Data.DataColumn("TipoDich", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            dcTipoDich.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcTipoDich)

            ' Stato holds one character and is tagged. Its row setter allows only a space or a
            ' digit from 1 to 4.
            dcStato = New System.Data.DataColumn("Stato", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcStato.MaxLength = 1
            dcStato.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcStato)

            dcTipoDich_IRAP = New System.Data.DataColumn("TipoDich_IRAP", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            dcTipoDich_IRAP.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcTipoDich_IRAP)

            dcKEYCAF_IRAP = New System.Data.DataColumn("KEYCAF_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcKEYCAF_IRAP.MaxLength = 3
            dcKEYCAF_IRAP.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcKEYCAF_IRAP)

            dcPrgForn_IRAP = New System.Data.DataColumn("PrgForn_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcPrgForn_IRAP.MaxLength = 3
            dcPrgForn_IRAP.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcPrgForn_IRAP)

            dcScaForn_IRAP = New System.Data.DataColumn("ScaForn_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcScaForn_IRAP.MaxLength = 1
            MyBase.Columns.Add(dcScaForn_IRAP)

            ' PrgTipoDichRed, ReddIrap, PrgTipoDichIrap and TipoDichSemp770 are Int16 and tagged.
            ' Their row setters have no allowed list, so any Int16 value reaches SetField, and the
            ' column's only limit is the Int16 range from -32768 to 32767.
            dcPrgTipoDichRed = New System.Data.DataColumn("PrgTipoDichRed", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            dcPrgTipoDichRed.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcPrgTipoDichRed)

            dcReddIrap = New System.Data.DataColumn("ReddIrap", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            dcReddIrap.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcReddIrap)

            dcPrgTipoDichIrap = New System.Data.DataColumn("PrgTipoDichIrap", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            dcPrgTipoDichIrap.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcPrgTipoDichIrap)

            dcTipoDichSemp770 = New System.Data.DataColumn("TipoDichSemp770", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            dcTipoDichSemp770.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcTipoDichSemp770)

            ' CorrIntParz770 is one-character text even though the columns around it are numeric,
            ' so its row property takes and returns a String rather than an Int16.
            dcCorrIntParz770 = New System.Data.DataColumn("CorrIntParz770", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCorrIntParz770.MaxLength = 1
            dcCorrIntParz770.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcCorrIntParz770)

            dcTipoDichCNM = New System.Data.DataColumn("TipoDichCNM", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            dcTipoDichCNM.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcTipoDichCNM)

            ' IniPer and FinPer take up to eight characters each and are both tagged. The table
            ' does not compare the two values with each other.
            dcIniPer = New System.Data.DataColumn("IniPer", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcIniPer.MaxLength = 8
            dcIniPer.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcIniPer)

            dcFinPer = New System.Data.DataColumn("FinPer", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcFinPer.MaxLength = 8
            dcFinPer.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcFinPer)

            ' Simulazione holds one character and is tagged. Like the other tagged columns it may
            ' stay DBNull, because only the two columns of the enforced key are made non-null.
            dcSimulazione = New System.Data.DataColumn("Simulazione", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSimulazione.MaxLength = 1
            dcSimulazione.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcSimulazione)

            dcPrgTipoDichCNM = New System.Data.DataColumn("PrgTipoDichCNM", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            dcPrgTipoDichCNM.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcPrgTipoDichCNM)

            ' CodFis allows 11 characters, while CodFisR further down allows 16 and KeyCodFis
            ' above allows 17. A 16-character value copied from CodFisR into CodFis is refused by
            ' MaxLength with an ArgumentException.
            dcCodFis = New System.Data.DataColumn("CodFis", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodFis.MaxLength = 11
            MyBase.Columns.Add(dcCodFis)

            dcParIva = New System.Data.DataColumn("ParIva", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcParIva.MaxLength = 11
            MyBase.Columns.Add(dcParIva)

            ' TelefonoS and Fax, and later TelefonoR, allow 14 characters each. The columns keep
            ' the text as given, with no format check.
            dcTelefonoS = New System.Data.DataColumn("TelefonoS", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcTelefonoS.MaxLength = 14
            MyBase.Columns.Add(dcTelefonoS)

            dcFax = New System.Data.DataColumn("Fax", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcFax.MaxLength = 14
            MyBase.Columns.Add(dcFax)

            ' Denom1 and Denom2 allow 60 characters each and are independent columns. A
            ' 70-character value written to Denom1 is refused by MaxLength, not spread over the
            ' two columns.
            dcDenom1 = New System.Data.DataColumn("Denom1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDenom1.MaxLength = 60
            MyBase.Columns.Add(dcDenom1)

            dcDenom2 = New System.Data.DataColumn("Denom2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDenom2.MaxLength = 60
            MyBase.Columns.Add(dcDenom2)

            ' EMail allows 50 characters; the column checks only the length, not the form of the
            ' address.
            dcEMail = New System.Data.DataColumn("EMail", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcEMail.MaxLength = 50
            MyBase.Columns.Add(dcEMail)

            ' MMLeg and AALeg are two- and four-character text columns. Because they are text, "1"
            ' and "01" are different values, and leading zeros are kept as written.
            dcMMLeg = New System.Data.DataColumn("MMLeg", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcMMLeg.MaxLength = 2
            MyBase.Columns.Add(dcMMLeg)

            dcAALeg = New System.Data.DataColumn("AALeg", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAALeg.MaxLength = 4
            MyBase.Columns.Add(dcAALeg)

            ' The Leg group and the Fis group below use the same limits column by column: 4 for
            ' CodCom, 28 for Com, 2 for Pro, 30 for Ind and 5 for Cap. A value that fits one group
            ' always fits the matching column of the other.
            dcCodComLeg = New System.Data.DataColumn("CodComLeg", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodComLeg.MaxLength = 4
            MyBase.Columns.Add(dcCodComLeg)

            dcComLeg = New System.Data.DataColumn("ComLeg", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcComLeg.MaxLength = 28
            MyBase.Columns.Add(dcComLeg)

            dcProLeg = New System.Data.DataColumn("ProLeg", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcProLeg.MaxLength = 2
            MyBase.Columns.Add(dcProLeg)

            dcIndLeg = New System.Data.DataColumn("IndLeg", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcIndLeg.MaxLength = 30
            MyBase.Columns.Add(dcIndLeg)

            dcCapLeg = New System.Data.DataColumn("CapLeg", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCapLeg.MaxLength = 5
            MyBase.Columns.Add(dcCapLeg)

            dcMMFis = New System.Data.DataColumn("MMFis", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcMMFis.MaxLength = 2
            MyBase.Columns.Add(dcMMFis)

            dcAAFis = New System.Data.DataColumn("AAFis", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAAFis.MaxLength = 4
            MyBase.Columns.Add(dcAAFis)

            dcCodComFis = New System.Data.DataColumn("CodComFis", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodComFis.MaxLength = 4
            MyBase.Columns.Add(dcCodComFis)

            dcComFis = New System.Data.DataColumn("ComFis", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcComFis.MaxLength = 28
            MyBase.Columns.Add(dcComFis)

            dcProFis = New System.Data.DataColumn("ProFis", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcProFis.MaxLength = 2
            MyBase.Columns.Add(dcProFis)

            dcIndFis = New System.Data.DataColumn("IndFis", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcIndFis.MaxLength = 30
            MyBase.Columns.Add(dcIndFis)

            dcCapFis = New System.Data.DataColumn("CapFis", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCapFis.MaxLength = 5
            MyBase.Columns.Add(dcCapFis)

            ' Natura allows two characters. Its row setter accepts the two-digit codes in its list
            ' and a two-space entry.
            dcNatura = New System.Data.DataColumn("Natura", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNatura.MaxLength = 2
            MyBase.Columns.Add(dcNatura)

            ' Situaz holds one character, and its row setter lists the digits 1 to 8.
            dcSituaz = New System.Data.DataColumn("Situaz", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSituaz.MaxLength = 1
            MyBase.Columns.Add(dcSituaz)

            ' FiscFus allows 11 characters, the same limit as CodFis and ParIva.
            dcFiscFus = New System.Data.DataColumn("FiscFus", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcFiscFus.MaxLength = 11
            MyBase.Columns.Add(dcFiscFus)

            ' EveNat is the first of several Int16 columns placed among the text ones. Its row
            ' property reads through GetFieldShort and takes an Int16 on write.
            dcEveNat = New System.Data.DataColumn("EveNat", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcEveNat)

            dcGrandiContr = New System.Data.DataColumn("GrandiContr", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcGrandiContr.MaxLength = 1
            MyBase.Columns.Add(dcGrandiContr)

            ' CanoneRAI is Int16. The column takes any Int16, but the row setter lets only 0 to 3
            ' through.
            dcCanoneRAI = New System.Data.DataColumn("CanoneRAI", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCanoneRAI)

            ' Codif allows six characters and DesAt, next, 46.
            dcCodif = New System.Data.DataColumn("Codif", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodif.MaxLength = 6
            MyBase.Columns.Add(dcCodif)

            dcDesAt = New System.Data.DataColumn("DesAt", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDesAt.MaxLength = 46
            MyBase.Columns.Add(dcDesAt)

            ' From CodAnaR to OraVarAnaR, the date-like columns take eight characters against six
            ' for DatVar, and the time-like ones six against four for OraVar. Values copied from
            ' DatVar or OraVar into these columns fit, while an eight-character value copied back
            ' into DatVar is refused by MaxLength.
            dcCodAnaR = New System.Data.DataColumn("CodAnaR", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodAnaR.MaxLength = 12
            MyBase.Columns.Add(dcCodAnaR)

            dcDatVarCarR = New System.Data.DataColumn("DatVarCarR", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatVarCarR.MaxLength = 8
            MyBase.Columns.Add(dcDatVarCarR)

            dcOraVarCarR = New System.Data.DataColumn("OraVarCarR", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVarCarR.MaxLength = 6
            MyBase.Columns.Add(dcOraVarCarR)

            dcDatVarAnaR = New System.Data.DataColumn("DatVarAnaR", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatVarAnaR.MaxLength = 8
            MyBase.Columns.Add(dcDatVarAnaR)

            dcOraVarAnaR = New System.Data.DataColumn("OraVarAnaR", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVarAnaR.MaxLength = 6
            MyBase.Columns.Add(dcOraVarAnaR)

            ' CodFisR allows 16 characters, five more than CodFis.
            dcCodFisR = New System.Data.DataColumn("CodFisR", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodFisR.MaxLength = 16
            MyBase.Columns.Add(dcCodFisR)

            dcCodAnaSocR = New System.Data.DataColumn("CodAnaSocR", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodAnaSocR.MaxLength = 12
            MyBase.Columns.Add(dcCodAnaSocR)

            ' CodFisSocDic_IRAP shares the 11-character limit of CodFis and ParIva.
            dcCodFisSocDic_IRAP = New System.Data.DataColumn("CodFisSocDic_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodFisSocDic_IRAP.MaxLength = 11
            MyBase.Columns.Add(dcCodFisSocDic_IRAP)

            ' CognomeR and NomeR allow 20 characters each and are checked only for length.
            dcCognomeR = New System.Data.DataColumn("CognomeR", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCognomeR.MaxLength = 20
            MyBase.Columns.Add(dcCognomeR)

            dcNomeR = New System.Data.DataColumn("NomeR", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNomeR.MaxLength = 20
            MyBase.Columns.Add(dcNomeR)

            ' SessoR holds one character. Its row setter allows a space, "M" or "F".
            dcSessoR = New System.Data.DataColumn("SessoR", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSessoR.MaxLength = 1
            MyBase.Columns.Add(dcSessoR)

            ' DatNasR, like the other date-like text columns here, holds eight characters.
            dcDatNasR = New System.Data.DataColumn("DatNasR", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatNasR.MaxLength = 8
            MyBase.Columns.Add(dcDatNasR)

            dcCodComNasR = New System.Data.DataColumn("CodComNasR", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodComNasR.MaxLength = 4
            MyBase.Columns.Add(dcCodComNasR)

            dcComNasR = New System.Data.DataColumn("ComNasR", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcComNasR.MaxLength = 28
            MyBase.Columns.Add(dcComNasR)

            dcProNasR = New System.Data.DataColumn("ProNasR", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcProNasR.MaxLength = 2
            MyBase.Columns.Add(dcProNasR)

            ' CodCarR is Int16. Its setter list covers 0 to 3 and 5 to 9, so 4 is refused with a
            ' message.
            dcCodCarR = New System.Data.DataColumn("CodCarR", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCodCarR)

            dcDatCarR = New System.Data.DataColumn("DatCarR", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatCarR.MaxLength = 8
            MyBase.Columns.Add(dcDatCarR)

            dcTelefonoR = New System.Data.DataColumn("TelefonoR", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcTelefonoR.MaxLength = 14
            MyBase.Columns.Add(dcTelefonoR)

            ' RifConv is Int16 with no allowed list in its setter, so any Int16 value reaches
            ' SetField.
            dcRifConv = New System.Data.DataColumn("RifConv", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRifConv)

            ' NonInviareMail and the Mail columns that follow are one-character text flags. No
            ' setter checks them, so any single character, an empty string or DBNull passes the
            ' column.
            dcNonInviareMail = New System.Data.DataColumn("NonInviareMail", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNonInviareMail.MaxLength = 1
            MyBase.Columns.Add(dcNonInviareMail)

            dcMailInviataLaser = New System.Data.DataColumn("MailInviataLaser", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcMailInviataLaser.MaxLength = 1
            MyBase.Columns.Add(dcMailInviataLaser)

            dcMailInviataImpTel = New System.Data.DataColumn("MailInviataImpTel", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcMailInviataImpTel.MaxLength = 1
            MyBase.Columns.Add(dcMailInviataImpTel)

            ' CodReg_Irap allows two characters and DesReg_Irap, next, 40.
            dcCodReg_Irap = New System.Data.DataColumn("CodReg_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodReg_Irap.MaxLength = 2
            MyBase.Columns.Add(dcCodReg_Irap)

            dcDesReg_Irap = New System.Data.DataColumn("DesReg_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDesReg_Irap.MaxLength = 40
            MyBase.Columns.Add(dcDesReg_Irap)

            ' DatIniProc_IRAP and DatFinProc_IRAP hold eight characters each, and the table does
            ' not compare them with each other.
            dcDatIniProc_IRAP = New System.Data.DataColumn("DatIniProc_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatIniProc_IRAP.MaxLength = 8
            MyBase.Columns.Add(dcDatIniProc_IRAP)

            dcDatFinProc_IRAP = New System.Data.DataColumn("DatFinProc_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatFinProc_IRAP.MaxLength = 8
            MyBase.Columns.Add(dcDatFinProc_IRAP)

            dcNoTerm_IRAP = New System.Data.DataColumn("NoTerm_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNoTerm_IRAP.MaxLength = 1
            MyBase.Columns.Add(dcNoTerm_IRAP)

            dcMailInviataIrap = New System.Data.DataColumn("MailInviataIrap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcMailInviataIrap.MaxLength = 1
            MyBase.Columns.Add(dcMailInviataIrap)

            dcMailImpTelIrap = New System.Data.DataColumn("MailImpTelIrap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcMailImpTelIrap.MaxLength = 1
            MyBase.Columns.Add(dcMailImpTelIrap)

            dcMailInviataSaldoAcc = New System.Data.DataColumn("MailInviataSaldoAcc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcMailInviataSaldoAcc.MaxLength = 1
            MyBase.Columns.Add(dcMailInviataSaldoAcc)

            dcMailInviataIIAcc = New System.Data.DataColumn("MailInviataIIAcc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcMailInviataIIAcc.MaxLength = 1
            MyBase.Columns.Add(dcMailInviataIIAcc)

            dcMailInviataCirc = New System.Data.DataColumn("MailInviataCirc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcMailInviataCirc.MaxLength = 1
            MyBase.Columns.Add(dcMailInviataCirc)

            dcMailInviataVers = New System.Data.DataColumn("MailInviataVers", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcMailInviataVers.MaxLength = 1
            MyBase.Columns.Add(dcMailInviataVers)

            ' ForzaQuadro and CollImmobiliDis are one-character text columns with no allowed list.
            dcForzaQuadro = New System.Data.DataColumn("ForzaQuadro", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcForzaQuadro.MaxLength = 1
            MyBase.Columns.Add(dcForzaQuadro)

            dcCollImmobiliDis = New System.Data.DataColumn("CollImmobiliDis", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCollImmobiliDis.MaxLength = 1
            MyBase.Columns.Add(dcCollImmobiliDis)

            ' VariazioneCodFis is Int16, and its row setter lets only 0 and 1 through.
            dcVariazioneCodFis = New System.Data.DataColumn("VariazioneCodFis", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcVariazioneCodFis)

            ' StatoPost matches Stato in type and length, and its setter uses the same allowed
            ' list.
            dcStatoPost = New System.Data.DataColumn("StatoPost", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcStatoPost.MaxLength = 1
            MyBase.Columns.Add(dcStatoPost)

            ' DatEffGiu and DatCarRPrec hold eight characters each, the same as DatCarR.
            dcDatEffGiu = New System.Data.DataColumn("DatEffGiu", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatEffGiu.MaxLength = 8
            MyBase.Columns.Add(dcDatEffGiu)

            dcDatCarRPrec = New System.Data.DataColumn("DatCarRPrec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatCarRPrec.MaxLength = 8
            MyBase.Columns.Add(dcDatCarRPrec)

            ' StatoTelDich and StatoTelDichIrap are Int16 without an allowed list, so any Int16
            ' value is passed on.
            dcStatoTelDich = New System.Data.DataColumn("StatoTelDich", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcStatoTelDich)

            dcStatoTelDichIrap = New System.Data.DataColumn("StatoTelDichIrap", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcStatoTelDichIrap)

            ' ImpresaSociale through MailInvVersamenti are one-character text columns without
            ' setter checks.
            dcImpresaSociale = New System.Data.DataColumn("ImpresaSociale", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcImpresaSociale.MaxLength = 1
            MyBase.Columns.Add(dcImpresaSociale)

            dcArt32Quater = New System.Data.DataColumn("Art32Quater", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcArt32Quater.MaxLength = 1
            MyBase.Columns.Add(dcArt32Quater)

            dcMailInviataVer = New System.Data.DataColumn("MailInviataVer", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcMailInviataVer.MaxLength = 1
            MyBase.Columns.Add(dcMailInviataVer)

            dcMailInviataRiep = New System.Data.DataColumn("MailInviataRiep", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcMailInviataRiep.MaxLength = 1
            MyBase.Columns.Add(dcMailInviataRiep)

            dcMailInvVersamenti = New System.Data.DataColumn("MailInvVersamenti", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcMailInvVersamenti.MaxLength = 1
            MyBase.Columns.Add(dcMailInvVersamenti)

            ' CodCafCassFisc allows three characters, the same as KEYCAF and KEYCAF_IRAP, so a
            ' value from either of them fits here.
            dcCodCafCassFisc = New System.Data.DataColumn("CodCafCassFisc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodCafCassFisc.MaxLength = 3
            MyBase.Columns.Add(dcCodCafCassFisc)

            ' The four StatoOTP columns are Int16 without allowed lists in their setters.
            dcStatoOTPImpTelRedd = New System.Data.DataColumn("StatoOTPImpTelRedd", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcStatoOTPImpTelRedd)

            dcStatoOTPImpTelIrap = New System.Data.DataColumn("StatoOTPImpTelIrap", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcStatoOTPImpTelIrap)

            dcStatoOTPImpTelRipUt = New System.Data.DataColumn("StatoOTPImpTelRipUt", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcStatoOTPImpTelRipUt)

            dcStatoOTPCreOn = New System.Data.DataColumn("StatoOTPCreOn", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcStatoOTPCreOn)

            ' DatCesxPartSoci holds eight characters and ImmSeqEse, next, one.
            dcDatCesxPartSoci = New System.Data.DataColumn("DatCesxPartSoci", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatCesxPartSoci.MaxLength = 8
            MyBase.Columns.Add(dcDatCesxPartSoci)

            dcImmSeqEse = New System.Data.DataColumn("ImmSeqEse", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcImmSeqEse.MaxLength = 1
            MyBase.Columns.Add(dcImmSeqEse)

            ' Sys_NumArc is the second half of the enforced unique key, with KeyDic. Rows with
            ' KeyDic "A1" and Sys_NumArc "001" and "002" can coexist. A second row with both
            ' values equal to an existing row raises ConstraintException. Bridator 3-character limit
            ' applies to the key as well.
            dcSys_NumArc = New System.Data.DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSys_NumArc.MaxLength = 3
            MyBase.Columns.Add(dcSys_NumArc)

            ' Sys_Identity is the only Int32 column. It must hold a value in every row, which
            ' AutoIncrement supplies when the row is created.
            dcSys_Identity = New System.Data.DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            dcSys_Identity.AllowDBNull = False
            ' With seed 1 and step 1, the first row created in a new table gets 1 and the next
            ' gets 2. The number is taken when NewRow creates the row, not when the row is added.
            ' A row made with New_750_001Row and then dropped still uses up its number, so the
            ' next row gets 3.
            dcSys_Identity.AutoIncrement = True
            dcSys_Identity.AutoIncrementSeed = 1
            dcSys_Identity.AutoIncrementStep = 1
            ' Both key columns must already be in the table when the constraint that follows is
            ' built, so it comes after the last Add. It is created with isPrimaryKey True, which
            ' also sets the table's PrimaryKey to KeyDic and Sys_NumArc and makes both columns
            ' refuse DBNull. That primary key is what Rows.Find in FindByKey searches.
            MyBase.Columns.Add(dcSys_Identity)

            'Add unique constraint
            Me.Constraints.Add(New UniqueConstraint("Uqc750_001", New DataColumn() {dcKeyDic, dcSys_NumArc}, True))

        End Sub


        ''' <summary>
        ''' The ...Column properties return the cached fields as they stand: the bound column after
        ''' InitClass or InitVars, or Nothing before that. Row properties reach every value through
        ''' them, reading each one twice per access, once to index the row and once for ColumnName.
        ''' </summary>
        Public ReadOnly Property FLAGColumn() As System.Data.DataColumn
            Get
                Return dcFLAG
            End Get
        End Property

        Public ReadOnly Property DatVarColumn() As System.Data.DataColumn
            Get
                Return dcDatVar
            End Get
        End Property

        Public ReadOnly Property OraVarColumn() As System.Data.DataColumn
            Get
                Return dcOraVar
            End Get
        End Property

        Public ReadOnly Property FlagEditColumn() As System.Data.DataColumn
            Get
                Return dcFlagEdit
            End Get
        End Property

        ''' <summary>
        ''' KeyDicColumn and Sys_NumArcColumn give the two columns of the enforced key, in the order
        ''' in which FindByKey expects its values.
        ''' </summary>
        Public ReadOnly Property KeyDicColumn() As System.Data.DataColumn
            Get
                Return dcKeyDic
            End Get
        End Property

        Public ReadOnly Property KeyRagSocColumn() As System.Data.DataColumn
            Get
                Return dcKeyRagSoc
            End Get
        End Property

        Public ReadOnly Property KeyCodFisColumn() As System.Data.DataColumn
            Get
                Return dcKeyCodFis
            End Get
        End Property

        Public ReadOnly Property SubInsColumn() As System.Data.DataColumn
            Get
                Return dcSubIns
            End Get
        End Property

        Public ReadOnly Property C_CodRegColumn() As System.Data.DataColumn
            Get
                Return dcC_CodReg
            End Get
        End Property

        Public ReadOnly Property C_CodProColumn() As System.Data.DataColumn
            Get
                Return dcC_CodPro
            End Get
        End Property

        Public ReadOnly Property C_CodComColumn() As System.Data.DataColumn
            Get
                Return dcC_CodCom
            End Get
        End Property

        Public ReadOnly Property C_CodZonColumn() As System.Data.DataColumn
            Get
                Return dcC_CodZon
            End Get
        End Property

        Public ReadOnly Property KEYCAFColumn() As System.Data.DataColumn
            Get
                Return dcKEYCAF
            End Get
        End Property

        Public ReadOnly Property PrgFornColumn() As System.Data.DataColumn
            Get
                Return dcPrgForn
            End Get
        End Property

        Public ReadOnly Property ScaFornColumn() As System.Data.DataColumn
            Get
                Return dcScaForn
            End Get
        End Property

        Public ReadOnly Property CodAnagColumn() As System.Data.DataColumn
            Get
                Return dcCodAnag
            End Get
        End Property

        Public ReadOnly Property TipoDichColumn() As System.Data.DataColumn
            Get
                Return dcTipoDich
            End Get
        End Property

        Public ReadOnly Property StatoColumn() As System.Data.DataColumn
            Get
                Return dcStato
            End Get
        End Property

        Public ReadOnly Property TipoDich_IRAPColumn() As System.Data.DataColumn
            Get
                Return dcTipoDich_IRAP
            End Get
        End Property

        Public ReadOnly Property KEYCAF_IRAPColumn() As System.Data.DataColumn
            Get
                Return dcKEYCAF_IRAP
            End Get
        End Property

        Public ReadOnly Property PrgForn_IRAPColumn() As System.Data.DataColumn
            Get
                Return dcPrgForn_IRAP
            End Get
        End Property

        Public ReadOnly Property ScaForn_IRAPColumn() As System.Data.DataColumn
            Get
                Return dcScaForn_IRAP
            End Get
        End Property

        Public ReadOnly Property PrgTipoDichRedColumn() As System.Data.DataColumn
            Get
                Return dcPrgTipoDichRed
            End Get
        End Property

        Public ReadOnly Property ReddIrapColumn() As System.Data.DataColumn
            Get
                Return dcReddIrap
            End Get
        End Property

        Public ReadOnly Property PrgTipoDichIrapColumn() As System.Data.DataColumn
            Get
                Return dcPrgTipoDichIrap
            End Get
        End Property

        Public ReadOnly Property TipoDichSemp770Column() As System.Data.DataColumn
            Get
                Return dcTipoDichSemp770
            End Get
        End Property

        Public ReadOnly Property CorrIntParz770Column() As System.Data.DataColumn
            Get
                Return dcCorrIntParz770
            End Get
        End Property

        Public ReadOnly Property TipoDichCNMColumn() As System.Data.DataColumn
            Get
                Return dcTipoDichCNM
            End Get
        End Property

        Public ReadOnly Property IniPerColumn() As System.Data.DataColumn
            Get
                Return dcIniPer
            End Get
        End Property

        Public ReadOnly Property FinPerColumn() As System.Data.DataColumn
            Get
                Return dcFinPer
            End Get
        End Property

        Public ReadOnly Property SimulazioneColumn() As System.Data.DataColumn
            Get
                Return dcSimulazione
            End Get
        End Property

        Public ReadOnly Property PrgTipoDichCNMColumn() As System.Data.DataColumn
            Get
                Return dcPrgTipoDichCNM
            End Get
        End Property

        Public ReadOnly Property CodFisColumn() As System.Data.DataColumn
            Get
                Return dcCodFis
            End Get
        End Property

        Public ReadOnly Property ParIvaColumn() As System.Data.DataColumn
            Get
                Return dcParIva
            End Get
        End Property

        Public ReadOnly Property TelefonoSColumn() As System.Data.DataColumn
            Get
                Return dcTelefonoS
            End Get
        End Property

        Public ReadOnly Property FaxColumn() As System.Data.DataColumn
            Get
                Return dcFax
            End Get
        End Property

        Public ReadOnly Property Denom1Column() As System.Data.DataColumn
            Get
                Return dcDenom1
            End Get
        End Property

        Public ReadOnly Property Denom2Column() As System.Data.DataColumn
            Get
                Return dcDenom2
            End Get
        End Property

        Public ReadOnly Property EMailColumn() As System.Data.DataColumn
            Get
                Return dcEMail
            End Get
        End Property

        Public ReadOnly Property MMLegColumn() As System.Data.DataColumn
            Get
                Return dcMMLeg
            End Get
        End Property

        Public ReadOnly Property AALegColumn() As System.Data.DataColumn
            Get
                Return dcAALeg
            End Get
        End Property

        Public ReadOnly Property CodComLegColumn() As System.Data.DataColumn
            Get
                Return dcCodComLeg
            End Get
        End Property

        Public ReadOnly Property ComLegColumn() As System.Data.DataColumn
            Get
                Return dcComLeg
            End Get
        End Property

        Public ReadOnly Property ProLegColumn() As System.Data.DataColumn
            Get
                Return dcProLeg
            End Get
        End Property

        Public ReadOnly Property IndLegColumn() As System.Data.DataColumn
            Get
                Return dcIndLeg
            End Get
        End Property

        Public ReadOnly Property CapLegColumn() As System.Data.DataColumn
            Get
                Return dcCapLeg
            End Get
        End Property

        Public ReadOnly Property MMFisColumn() As System.Data.DataColumn
            Get
                Return dcMMFis
            End Get
        End Property

        Public ReadOnly Property AAFisColumn() As System.Data.DataColumn
            Get
                Return dcAAFis
            End Get
        End Property

        Public ReadOnly Property CodComFisColumn() As System.Data.DataColumn
            Get
                Return dcCodComFis
            End Get
        End Property

        Public ReadOnly Property ComFisColumn() As System.Data.DataColumn
            Get
                Return dcComFis
            End Get
        End Property

        Public ReadOnly Property ProFisColumn() As System.Data.DataColumn
            Get
                Return dcProFis
            End Get
        End Property

        Public ReadOnly Property IndFisColumn() As System.Data.DataColumn
            Get
                Return dcIndFis
            End Get
        End Property

        Public ReadOnly Property CapFisColumn() As System.Data.DataColumn
            Get
                Return dcCapFis
            End Get
        End Property

        Public ReadOnly Property NaturaColumn() As System.Data.DataColumn
            Get
                Return dcNatura
            End Get
        End Property

        Public ReadOnly Property SituazColumn() As System.Data.DataColumn
            Get
                Return dcSituaz
            End Get
        End Property

        Public ReadOnly Property FiscFusColumn() As System.Data.DataColumn
            Get
                Return dcFiscFus
            End Get
        End Property

        Public ReadOnly Property EveNatColumn() As System.Data.DataColumn
            Get
                Return dcEveNat
            End Get
        End Property

        Public ReadOnly Property GrandiContrColumn() As System.Data.DataColumn
            Get
                Return dcGrandiContr
            End Get
        End Property

        Public ReadOnly Property CanoneRAIColumn() As System.Data.DataColumn
            Get
                Return dcCanoneRAI
            End Get
        End Property

        Public ReadOnly Property CodifColumn() As System.Data.DataColumn
            Get
                Return dcCodif
            End Get
        End Property

        Public ReadOnly Property DesAtColumn() As System.Data.DataColumn
            Get
                Return dcDesAt
            End Get
        End Property

        Public ReadOnly Property CodAnaRColumn() As System.Data.DataColumn
            Get
                Return dcCodAnaR
            End Get
        End Property

        Public ReadOnly Property DatVarCarRColumn() As System.Data.DataColumn
            Get
                Return dcDatVarCarR
            End Get
        End Property

        Public ReadOnly Property OraVarCarRColumn() As System.Data.DataColumn
            Get
                Return dcOraVarCarR
            End Get
        End Property

        Public ReadOnly Property DatVarAnaRColumn() As System.Data.DataColumn
            Get
                Return dcDatVarAnaR
            End Get
        End Property

        Public ReadOnly Property OraVarAnaRColumn() As System.Data.DataColumn
            Get
                Return dcOraVarAnaR
            End Get
        End Property

        Public ReadOnly Property CodFisRColumn() As System.Data.DataColumn
            Get
                Return dcCodFisR
            End Get
        End Property

        Public ReadOnly Property CodAnaSocRColumn() As System.Data.DataColumn
            Get
                Return dcCodAnaSocR
            End Get
        End Property

        Public ReadOnly Property CodFisSocDic_IRAPColumn() As System.Data.DataColumn
            Get
                Return dcCodFisSocDic_IRAP
            End Get
        End Property

        Public ReadOnly Property CognomeRColumn() As System.Data.DataColumn
            Get
                Return dcCognomeR
            End Get
        End Property

        Public ReadOnly Property NomeRColumn() As System.Data.DataColumn
            Get
                Return dcNomeR
            End Get
        End Property

        Public ReadOnly Property SessoRColumn() As System.Data.DataColumn
            Get
                Return dcSessoR
            End Get
        End Property

        Public ReadOnly Property DatNasRColumn() As System.Data.DataColumn
            Get
                Return dcDatNasR
            End Get
        End Property

        Public ReadOnly Property CodComNasRColumn() As System.Data.DataColumn
            Get
                Return dcCodComNasR
            End Get
        End Property

        Public ReadOnly Property ComNasRColumn() As System.Data.DataColumn
            Get
                Return dcComNasR
            End Get
        End Property

        Public ReadOnly Property ProNasRColumn() As System.Data.DataColumn
            Get
                Return dcProNasR
            End Get
        End Property

        Public ReadOnly Property CodCarRColumn() As System.Data.DataColumn
            Get
                Return dcCodCarR
            End Get
        End Property

        Public ReadOnly Property DatCarRColumn() As System.Data.DataColumn
            Get
                Return dcDatCarR
            End Get
        End Property

        Public ReadOnly Property TelefonoRColumn() As System.Data.DataColumn
            Get
                Return dcTelefonoR
            End Get
        End Property

        Public ReadOnly Property RifConvColumn() As System.Data.DataColumn
            Get
                Return dcRifConv
            End Get
        End Property

        Public ReadOnly Property NonInviareMailColumn() As System.Data.DataColumn
            Get
                Return dcNonInviareMail
            End Get
        End Property

        Public ReadOnly Property MailInviataLaserColumn() As System.Data.DataColumn
            Get
                Return dcMailInviataLaser
            End Get
        End Property

        Public ReadOnly Property MailInviataImpTelColumn() As System.Data.DataColumn
            Get
                Return dcMailInviataImpTel
            End Get
        End Property

        Public ReadOnly Property CodReg_IrapColumn() As System.Data.DataColumn
            Get
                Return dcCodReg_Irap
            End Get
        End Property

        Public ReadOnly Property DesReg_IrapColumn() As System.Data.DataColumn
            Get
                Return dcDesReg_Irap
            End Get
        End Property

        Public ReadOnly Property DatIniProc_IRAPColumn() As System.Data.DataColumn
            Get
                Return dcDatIniProc_IRAP
            End Get
        End Property

        Public ReadOnly Property DatFinProc_IRAPColumn() As System.Data.DataColumn
            Get
                Return dcDatFinProc_IRAP
            End Get
        End Property

        Public ReadOnly Property NoTerm_IRAPColumn() As System.Data.DataColumn
            Get
                Return dcNoTerm_IRAP
            End Get
        End Property

        Public ReadOnly Property MailInviataIrapColumn() As System.Data.DataColumn
            Get
                Return dcMailInviataIrap
            End Get
        End Property

        Public ReadOnly Property MailImpTelIrapColumn() As System.Data.DataColumn
            Get
                Return dcMailImpTelIrap
            End Get
        End Property

        Public ReadOnly Property MailInviataSaldoAccColumn() As System.Data.DataColumn
            Get
                Return dcMailInviataSaldoAcc
            End Get
        End Property

        Public ReadOnly Property MailInviataIIAccColumn() As System.Data.DataColumn
            Get
                Return dcMailInviataIIAcc
            End Get
        End Property

        Public ReadOnly Property MailInviataCircColumn() As System.Data.DataColumn
            Get
                Return dcMailInviataCirc
            End Get
        End Property

        Public ReadOnly Property MailInviataVersColumn() As System.Data.DataColumn
            Get
                Return dcMailInviataVers
            End Get
        End Property

        Public ReadOnly Property ForzaQuadroColumn() As System.Data.DataColumn
            Get
                Return dcForzaQuadro
            End Get
        End Property

        Public ReadOnly Property CollImmobiliDisColumn() As System.Data.DataColumn
            Get
                Return dcCollImmobiliDis
            End Get
        End Property

        Public ReadOnly Property VariazioneCodFisColumn() As System.Data.DataColumn
            Get
                Return dcVariazioneCodFis
            End Get
        End Property

        Public ReadOnly Property StatoPostColumn() As System.Data.DataColumn
            Get
                Return dcStatoPost
            End Get
        End Property

        Public ReadOnly Property DatEffGiuColumn() As System.Data.DataColumn
            Get
                Return dcDatEffGiu
            End Get
        End Property

        Public ReadOnly Property DatCarRPrecColumn() As System.Data.DataColumn
            Get
                Return dcDatCarRPrec
            End Get
        End Property

        Public ReadOnly Property StatoTelDichColumn() As System.Data.DataColumn
            Get
                Return dcStatoTelDich
            End Get
        End Property

        Public ReadOnly Property StatoTelDichIrapColumn() As System.Data.DataColumn
            Get
                Return dcStatoTelDichIrap
            End Get
        End Property

        Public ReadOnly Property ImpresaSocialeColumn() As System.Data.DataColumn
            Get
                Return dcImpresaSociale
            End Get
        End Property

        Public ReadOnly Property Art32QuaterColumn() As System.Data.DataColumn
            Get
                Return dcArt32Quater
            End Get
        End Property

        Public ReadOnly Property MailInviataVerColumn() As System.Data.DataColumn
            Get
                Return dcMailInviataVer
            End Get
        End Property

        Public ReadOnly Property MailInviataRiepColumn() As System.Data.DataColumn
            Get
                Return dcMailInviataRiep
            End Get
        End Property

        Public ReadOnly Property MailInvVersamentiColumn() As System.Data.DataColumn
            Get
                Return dcMailInvVersamenti
            End Get
        End Property

        Public ReadOnly Property CodCafCassFiscColumn() As System.Data.DataColumn
            Get
                Return dcCodCafCassFisc
            End Get
        End Property

        Public ReadOnly Property StatoOTPImpTelReddColumn() As System.Data.DataColumn
            Get
                Return dcStatoOTPImpTelRedd
            End Get
        End Property

        Public ReadOnly Property StatoOTPImpTelIrapColumn() As System.Data.DataColumn
            Get
                Return dcStatoOTPImpTelIrap
            End Get
        End Property

        Public ReadOnly Property StatoOTPImpTelRipUtColumn() As System.Data.DataColumn
            Get
                Return dcStatoOTPImpTelRipUt
            End Get
        End Property

        Public ReadOnly Property StatoOTPCreOnColumn() As System.Data.DataColumn
            Get
                Return dcStatoOTPCreOn
            End Get
        End Property

        Public ReadOnly Property DatCesxPartSociColumn() As System.Data.DataColumn
            Get
                Return dcDatCesxPartSoci
            End Get
        End Property

        Public ReadOnly Property ImmSeqEseColumn() As System.Data.DataColumn
            Get
                Return dcImmSeqEse
            End Get
        End Property
        ''' <summary>
        ''' Returns the second key column; a row must have a value here before it can be added.
        ''' </summary>
        Public ReadOnly Property Sys_NumArcColumn() As System.Data.DataColumn
            Get
                Return dcSys_NumArc
            End Get
        End Property

        ''' <summary>
        ''' Returns the auto-numbered column. Its AutoIncrementSeed and AutoIncrementStep can be
        ''' read here when another value is needed.
        ''' </summary>
        Public ReadOnly Property Sys_IdentityColumn() As System.Data.DataColumn
            Get
                Return dcSys_Identity
            End Get
        End Property

        ''' <summary>
        ''' Counts every row in Rows, including rows whose RowState is Deleted, because Rows.Count
        ''' does not skip them. Detached rows made by New_750_001Row are not counted until they are
        ''' added.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return MyBase.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' index runs from 0 to Count - 1; outside that range DataRowCollection raises
        ''' IndexOutOfRangeException. The cast holds for every row here, because NewRowFromBuilder
        ''' makes each row a _750_001Row.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_001Row
            Get
                Return CType(MyBase.Rows(index), _750_001Row)
            End Get
        End Property

        ''' <summary>
        ''' Rebinds the clone's fields to the clone's own columns. Without this, the clone's row
        ''' properties would not reach bridator columns.
        ''' </summary>
        Public Overrides Function Clone() As System.Data.DataTable
            Dim cln As _750_001DataTable = CType(MyBase.Clone, _750_001DataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' Returns a detached row that already has bridator Sys_Identity number. It is not in the table
        ''' until Add_750_001Row is called. KeyDic and Sys_NumArc must be set before that call, or
        ''' the add fails.
        ''' </summary>
        Public Function New_750_001Row() As _750_001Row
            Return CType(MyBase.NewRow, _750_001Row)
        End Function

        ''' <summary>
        ''' Rows.Remove takes the row out of the table at once instead of marking it Deleted as
        ''' DataRow.Delete would. No pending delete for it remains among the table's changes, and
        ''' the row object becomes detached and can be added again.
        ''' </summary>
        Public Sub Remove_750_001Row(ByVal row As _750_001Row)
            MyBase.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Rows.Add checks the row as it enters the table. An unset KeyDic or Sys_NumArc raises
        ''' NoNullAllowedException, and a row that already belongs to this or another table raises
        ''' ArgumentException. Once added, the row counts in Count and can be found by FindByKey.
        ''' </summary>
        Public Sub Add_750_001Row(ByVal row As _750_001Row)
            MyBase.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Returns the Rows enumerator, so For Each yields every row in Rows order, Deleted ones
        ''' included, typed as Object. A loop variable declared as _750_001Row receives each row
        ''' through a cast, which holds because every row here is of that type.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator _
         Implements System.Collections.IEnumerable.GetEnumerator
            Return MyBase.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' DataTable calls this whenever it creates a row, NewRow included. This is why every row
        ''' in the table is a _750_001Row, and why the casts in Item, New_750_001Row and FindByKey
        ''' hold.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New _750_001Row(builder)
        End Function

        ''' <summary>
        ''' Tells DataTable which type to use when it builds arrays of rows, such as those returned
        ''' by Select, so such arrays can be cast to _750_001Row().
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_001Row)
        End Function
        ''' <summary>
        ''' Rows.Find searches the primary key set by the unique constraint, with the values in key
        ''' order: KeyDic first, Sys_NumArc second. It returns Nothing when no row matches. Example:
        ''' after rows with ("B2", "010") and ("B2", "011") are added, FindByKey("B2", "011")
        ''' returns the second row and FindByKey("B2", "012") returns Nothing.
        ''' </summary>
        Public Function FindByKey(KeyDic As String, Sys_NumArc As String) As _750_001Row
            Return CType(MyBase.Rows.Find(New Object() {KeyDic, Sys_NumArc}), _750_001Row)
        End Function

    End Class

    
    ''' <summary>
    ''' Typed row for "750_001". Every property reaches bridator column through the table's fields, so a
    ''' row works only after the table's InitClass or InitVars has bound them. Only the setters that
    ''' declare ValoriAmmessiCol check the value; all others pass it straight to the column, limited
    ''' only by bridator type and MaxLength.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> Public Class _750_001Row
        Inherits DataRowBase

        ''' <summary>
        ''' The table this row belongs to, held as the typed class so that the properties can reach
        ''' its column fields directly.
        ''' </summary>
        Private dt750_001 As _750_001DataTable

        ''' <summary>
        ''' Only DataTable calls this, through NewRowFromBuilder. The builder ties the row to its
        ''' table, which is why Me.Table is already set when it is read below.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' The table is read once at construction. A row belongs to the same table for bridator
            ' whole life, so the reference does not need refreshing.
            dt750_001 = CType(Me.Table, _750_001DataTable)
        End Sub

        ''' <summary>
        ''' Every property follows one pattern. Me(column) reads the row's current value for that
        ''' column, and the base helper receives that value together with the column name. On a row
        ''' whose RowState is Deleted, Me(column) raises DeletedRowInaccessibleException. A column
        ''' field left Nothing also makes the read fail, so the table must be bound first.
        ''' </summary>
        Public Property FLAG() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.FLAGColumn), dt750_001.FLAGColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' SetField receives the value now in the column, the new value and the column
                ' name, in that order; every setter in this class calls it the same way.
                MyBase.SetField(Me(dt750_001.FLAGColumn), Value, dt750_001.FLAGColumn.ColumnName)
            End Set
        End Property

        Public Property DatVar() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.DatVarColumn), dt750_001.DatVarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.DatVarColumn), Value, dt750_001.DatVarColumn.ColumnName)
            End Set
        End Property

        Public Property OraVar() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.OraVarColumn), dt750_001.OraVarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.OraVarColumn), Value, dt750_001.OraVarColumn.ColumnName)
            End Set
        End Property

        Public Property FlagEdit() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.FlagEditColumn), dt750_001.FlagEditColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.FlagEditColumn), Value, dt750_001.FlagEditColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' KeyDic is half of the primary key. Once the row is in the table and EnforceConstraints
        ''' is True, a new KeyDic that matches another row with the same Sys_NumArc is refused by
        ''' the unique constraint when it reaches the column.
        ''' </summary>
        Public Property KeyDic() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.KeyDicColumn), dt750_001.KeyDicColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.KeyDicColumn), Value, dt750_001.KeyDicColumn.ColumnName)
            End Set
        End Property

        Public Property KeyRagSoc() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.KeyRagSocColumn), dt750_001.KeyRagSocColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.KeyRagSocColumn), Value, dt750_001.KeyRagSocColumn.ColumnName)
            End Set
        End Property

        Public Property KeyCodFis() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.KeyCodFisColumn), dt750_001.KeyCodFisColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.KeyCodFisColumn), Value, dt750_001.KeyCodFisColumn.ColumnName)
            End Set
        End Property

        Public Property SubIns() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.SubInsColumn), dt750_001.SubInsColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.SubInsColumn), Value, dt750_001.SubInsColumn.ColumnName)
            End Set
        End Property

        Public Property C_CodReg() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.C_CodRegColumn), dt750_001.C_CodRegColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.C_CodRegColumn), Value, dt750_001.C_CodRegColumn.ColumnName)
            End Set
        End Property

        Public Property C_CodPro() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.C_CodProColumn), dt750_001.C_CodProColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.C_CodProColumn), Value, dt750_001.C_CodProColumn.ColumnName)
            End Set
        End Property

        Public Property C_CodCom() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.C_CodComColumn), dt750_001.C_CodComColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.C_CodComColumn), Value, dt750_001.C_CodComColumn.ColumnName)
            End Set
        End Property

        Public Property C_CodZon() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.C_CodZonColumn), dt750_001.C_CodZonColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.C_CodZonColumn), Value, dt750_001.C_CodZonColumn.ColumnName)
            End Set
        End Property

        Public Property KEYCAF() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.KEYCAFColumn), dt750_001.KEYCAFColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.KEYCAFColumn), Value, dt750_001.KEYCAFColumn.ColumnName)
            End Set
        End Property

        Public Property PrgForn() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.PrgFornColumn), dt750_001.PrgFornColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.PrgFornColumn), Value, dt750_001.PrgFornColumn.ColumnName)
            End Set
        End Property

        Public Property ScaForn() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.ScaFornColumn), dt750_001.ScaFornColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.ScaFornColumn), Value, dt750_001.ScaFornColumn.ColumnName)
            End Set
        End Property

        Public Property CodAnag() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.CodAnagColumn), dt750_001.CodAnagColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.CodAnagColumn), Value, dt750_001.CodAnagColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Read through GetFieldShort, because the column is Int16.
        ''' </summary>
        Public Property TipoDich() As Int16
            Get
                Return MyBase.GetFieldShort(Me(dt750_001.TipoDichColumn), dt750_001.TipoDichColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                ' The check is a substring test: Value.ToString must appear somewhere in the
                ' constant. Tracing: 4 gives "4", which is found, so the value goes to SetField. 7
                ' gives "7", which is not found, so a message box names the value and the column
                ' and nothing is written. No exception is raised, and the row keeps its previous
                ' value.
                Const ValoriAmmessiCol As String = "0|1|2|3|4|5"
                If Not ValoriAmmessiCol.Contains(Value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla " & _
                    "colonna TipoDich della tabella 750_001", Value.ToString))
                Else
                    MyBase.SetField(Me(dt750_001.TipoDichColumn), Value, dt750_001.TipoDichColumn.ColumnName)
                End If
            End Set
        End Property

        Public Property Stato() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.StatoColumn), dt750_001.StatoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' In this String setter Value.ToString is the text itself, so Value must not be
                ' Nothing: calling ToString on Nothing raises NullReferenceException before the
                ' test. Tracing: "2" is found and written, while "5" is not found, so only the
                ' message appears and Stato keeps its value.
                Const ValoriAmmessiCol As String = " |1|2|3|4"
                If Not ValoriAmmessiCol.Contains(Value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla " & _
                    "colonna Stato della tabella 750_001", Value.ToString))
                Else
                    MyBase.SetField(Me(dt750_001.StatoColumn), Value, dt750_001.StatoColumn.ColumnName)
                End If
            End Set
        End Property

        Public Property TipoDich_IRAP() As Int16
            Get
                Return MyBase.GetFieldShort(Me(dt750_001.TipoDich_IRAPColumn), dt750_001.TipoDich_IRAPColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                ' Same list as TipoDich, held as bridator own constant, so changing one list does not
                ' change the other. A value not found only shows the message.
                Const ValoriAmmessiCol As String = "0|1|2|3|4|5"
                If Not ValoriAmmessiCol.Contains(Value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla " & _
                    "colonna TipoDich_IRAP della tabella 750_001", Value.ToString))
                Else
                    MyBase.SetField(Me(dt750_001.TipoDich_IRAPColumn), Value, dt750_001.TipoDich_IRAPColumn.ColumnName)
                End If
            End Set
        End Property

        Public Property KEYCAF_IRAP() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.KEYCAF_IRAPColumn), dt750_001.KEYCAF_IRAPColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.KEYCAF_IRAPColumn), Value, dt750_001.KEYCAF_IRAPColumn.ColumnName)
            End Set
        End Property

        Public Property PrgForn_IRAP() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.PrgForn_IRAPColumn), dt750_001.PrgForn_IRAPColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.PrgForn_IRAPColumn), Value, dt750_001.PrgForn_IRAPColumn.ColumnName)
            End Set
        End Property

        Public Property ScaForn_IRAP() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.ScaForn_IRAPColumn), dt750_001.ScaForn_IRAPColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.ScaForn_IRAPColumn), Value, dt750_001.ScaForn_IRAPColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Tagged "PK" in the table, but with no allowed list here, so any Int16 goes straight to
        ''' SetField.
        ''' </summary>
        Public Property PrgTipoDichRed() As Int16
            Get
                Return MyBase.GetFieldShort(Me(dt750_001.PrgTipoDichRedColumn), dt750_001.PrgTipoDichRedColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                MyBase.SetField(Me(dt750_001.PrgTipoDichRedColumn), Value, dt750_001.PrgTipoDichRedColumn.ColumnName)
            End Set
        End Property

        Public Property ReddIrap() As Int16
            Get
                Return MyBase.GetFieldShort(Me(dt750_001.ReddIrapColumn), dt750_001.ReddIrapColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                MyBase.SetField(Me(dt750_001.ReddIrapColumn), Value, dt750_001.ReddIrapColumn.ColumnName)
            End Set
        End Property

        Public Property PrgTipoDichIrap() As Int16
            Get
                Return MyBase.GetFieldShort(Me(dt750_001.PrgTipoDichIrapColumn), dt750_001.PrgTipoDichIrapColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                MyBase.SetField(Me(dt750_001.PrgTipoDichIrapColumn), Value, dt750_001.PrgTipoDichIrapColumn.ColumnName)
            End Set
        End Property

        Public Property TipoDichSemp770() As Int16
            Get
                Return MyBase.GetFieldShort(Me(dt750_001.TipoDichSemp770Column), dt750_001.TipoDichSemp770Column.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                MyBase.SetField(Me(dt750_001.TipoDichSemp770Column), Value, dt750_001.TipoDichSemp770Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The column is text, so this property takes and returns a String; a value longer than one
        ''' character is refused by MaxLength.
        ''' </summary>
        Public Property CorrIntParz770() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.CorrIntParz770Column), dt750_001.CorrIntParz770Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.CorrIntParz770Column), Value, dt750_001.CorrIntParz770Column.ColumnName)
            End Set
        End Property

        Public Property TipoDichCNM() As Int16
            Get
                Return MyBase.GetFieldShort(Me(dt750_001.TipoDichCNMColumn), dt750_001.TipoDichCNMColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                MyBase.SetField(Me(dt750_001.TipoDichCNMColumn), Value, dt750_001.TipoDichCNMColumn.ColumnName)
            End Set
        End Property

        Public Property IniPer() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.IniPerColumn), dt750_001.IniPerColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.IniPerColumn), Value, dt750_001.IniPerColumn.ColumnName)
            End Set
        End Property

        Public Property FinPer() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.FinPerColumn), dt750_001.FinPerColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.FinPerColumn), Value, dt750_001.FinPerColumn.ColumnName)
            End Set
        End Property

        Public Property Simulazione() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.SimulazioneColumn), dt750_001.SimulazioneColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.SimulazioneColumn), Value, dt750_001.SimulazioneColumn.ColumnName)
            End Set
        End Property

        Public Property PrgTipoDichCNM() As Int16
            Get
                Return MyBase.GetFieldShort(Me(dt750_001.PrgTipoDichCNMColumn), dt750_001.PrgTipoDichCNMColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                MyBase.SetField(Me(dt750_001.PrgTipoDichCNMColumn), Value, dt750_001.PrgTipoDichCNMColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Writing more than 11 characters fails when the value reaches the column, because of its
        ''' MaxLength.
        ''' </summary>
        Public Property CodFis() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.CodFisColumn), dt750_001.CodFisColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.CodFisColumn), Value, dt750_001.CodFisColumn.ColumnName)
            End Set
        End Property

        Public Property ParIva() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.ParIvaColumn), dt750_001.ParIvaColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.ParIvaColumn), Value, dt750_001.ParIvaColumn.ColumnName)
            End Set
        End Property

        Public Property TelefonoS() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.TelefonoSColumn), dt750_001.TelefonoSColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.TelefonoSColumn), Value, dt750_001.TelefonoSColumn.ColumnName)
            End Set
        End Property

        Public Property Fax() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.FaxColumn), dt750_001.FaxColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.FaxColumn), Value, dt750_001.FaxColumn.ColumnName)
            End Set
        End Property

        Public Property Denom1() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.Denom1Column), dt750_001.Denom1Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.Denom1Column), Value, dt750_001.Denom1Column.ColumnName)
            End Set
        End Property

        Public Property Denom2() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.Denom2Column), dt750_001.Denom2Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.Denom2Column), Value, dt750_001.Denom2Column.ColumnName)
            End Set
        End Property

        Public Property EMail() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.EMailColumn), dt750_001.EMailColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.EMailColumn), Value, dt750_001.EMailColumn.ColumnName)
            End Set
        End Property

        Public Property MMLeg() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.MMLegColumn), dt750_001.MMLegColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.MMLegColumn), Value, dt750_001.MMLegColumn.ColumnName)
            End Set
        End Property

        Public Property AALeg() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.AALegColumn), dt750_001.AALegColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.AALegColumn), Value, dt750_001.AALegColumn.ColumnName)
            End Set
        End Property

        Public Property CodComLeg() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.CodComLegColumn), dt750_001.CodComLegColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.CodComLegColumn), Value, dt750_001.CodComLegColumn.ColumnName)
            End Set
        End Property

        Public Property ComLeg() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.ComLegColumn), dt750_001.ComLegColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.ComLegColumn), Value, dt750_001.ComLegColumn.ColumnName)
            End Set
        End Property

        Public Property ProLeg() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.ProLegColumn), dt750_001.ProLegColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.ProLegColumn), Value, dt750_001.ProLegColumn.ColumnName)
            End Set
        End Property

        Public Property IndLeg() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.IndLegColumn), dt750_001.IndLegColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.IndLegColumn), Value, dt750_001.IndLegColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' CapLeg is text, so a value such as "00100" keeps its leading zeros; five characters at
        ''' most.
        ''' </summary>
        Public Property CapLeg() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.CapLegColumn), dt750_001.CapLegColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.CapLegColumn), Value, dt750_001.CapLegColumn.ColumnName)
            End Set
        End Property

        Public Property MMFis() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.MMFisColumn), dt750_001.MMFisColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.MMFisColumn), Value, dt750_001.MMFisColumn.ColumnName)
            End Set
        End Property

        Public Property AAFis() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.AAFisColumn), dt750_001.AAFisColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.AAFisColumn), Value, dt750_001.AAFisColumn.ColumnName)
            End Set
        End Property

        Public Property CodComFis() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.CodComFisColumn), dt750_001.CodComFisColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.CodComFisColumn), Value, dt750_001.CodComFisColumn.ColumnName)
            End Set
        End Property

        Public Property ComFis() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.ComFisColumn), dt750_001.ComFisColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.ComFisColumn), Value, dt750_001.ComFisColumn.ColumnName)
            End Set
        End Property

        Public Property ProFis() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.ProFisColumn), dt750_001.ProFisColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.ProFisColumn), Value, dt750_001.ProFisColumn.ColumnName)
            End Set
        End Property

        Public Property IndFis() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.IndFisColumn), dt750_001.IndFisColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.IndFisColumn), Value, dt750_001.IndFisColumn.ColumnName)
            End Set
        End Property

        Public Property CapFis() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.CapFisColumn), dt750_001.CapFisColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.CapFisColumn), Value, dt750_001.CapFisColumn.ColumnName)
            End Set
        End Property

        Public Property Natura() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.NaturaColumn), dt750_001.NaturaColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' Tracing: "25" is found and written, and so is the two-space entry. "30" is not
                ' found, so the message appears and Natura keeps its previous value.
                Const ValoriAmmessiCol As String = "  |23|24|25|26|27|28|29|45|59|61"
                If Not ValoriAmmessiCol.Contains(Value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla " & _
                    "colonna Natura della tabella 750_001", Value.ToString))
                Else
                    MyBase.SetField(Me(dt750_001.NaturaColumn), Value, dt750_001.NaturaColumn.ColumnName)
                End If
            End Set
        End Property

        Public Property Situaz() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.SituazColumn), dt750_001.SituazColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' The codes are listed with 6 first, and their order does not matter to the
                ' substring test. "7" is written, while "9" only shows the message.
                Const ValoriAmmessiCol As String = "6|1|2|3|4|5|7|8"
                If Not ValoriAmmessiCol.Contains(Value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla " & _
                    "colonna Situaz della tabella 750_001", Value.ToString))
                Else
                    MyBase.SetField(Me(dt750_001.SituazColumn), Value, dt750_001.SituazColumn.ColumnName)
                End If
            End Set
        End Property

        ''' <summary>
        ''' No allowed list here; the 11-character MaxLength of the column is the only limit.
        ''' </summary>
        Public Property FiscFus() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.FiscFusColumn), dt750_001.FiscFusColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.FiscFusColumn), Value, dt750_001.FiscFusColumn.ColumnName)
            End Set
        End Property

        Public Property EveNat() As Int16
            Get
                Return MyBase.GetFieldShort(Me(dt750_001.EveNatColumn), dt750_001.EveNatColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                ' Int16 column. 0, 1, 2 and 99 are listed, and a value not found only shows the
                ' message. A negative value is never found, because of bridator leading "-".
                Const ValoriAmmessiCol As String = "0|1|2|99"
                If Not ValoriAmmessiCol.Contains(Value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla " & _
                    "colonna EveNat della tabella 750_001", Value.ToString))
                Else
                    MyBase.SetField(Me(dt750_001.EveNatColumn), Value, dt750_001.EveNatColumn.ColumnName)
                End If
            End Set
        End Property

        Public Property GrandiContr() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.GrandiContrColumn), dt750_001.GrandiContrColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.GrandiContrColumn), Value, dt750_001.GrandiContrColumn.ColumnName)
            End Set
        End Property

        Public Property CanoneRAI() As Int16
            Get
                Return MyBase.GetFieldShort(Me(dt750_001.CanoneRAIColumn), dt750_001.CanoneRAIColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                ' Tracing: 3 is written. 4 gives "4", which is not in the constant, so the message
                ' appears and CanoneRAI keeps its value.
                Const ValoriAmmessiCol As String = "0|1|2|3"
                If Not ValoriAmmessiCol.Contains(Value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla " & _
                    "colonna CanoneRAI della tabella 750_001", Value.ToString))
                Else
                    MyBase.SetField(Me(dt750_001.CanoneRAIColumn), Value, dt750_001.CanoneRAIColumn.ColumnName)
                End If
            End Set
        End Property

        Public Property Codif() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.CodifColumn), dt750_001.CodifColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.CodifColumn), Value, dt750_001.CodifColumn.ColumnName)
            End Set
        End Property

        Public Property DesAt() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.DesAtColumn), dt750_001.DesAtColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.DesAtColumn), Value, dt750_001.DesAtColumn.ColumnName)
            End Set
        End Property

        Public Property CodAnaR() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.CodAnaRColumn), dt750_001.CodAnaRColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.CodAnaRColumn), Value, dt750_001.CodAnaRColumn.ColumnName)
            End Set
        End Property

        Public Property DatVarCarR() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.DatVarCarRColumn), dt750_001.DatVarCarRColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.DatVarCarRColumn), Value, dt750_001.DatVarCarRColumn.ColumnName)
            End Set
        End Property

        Public Property OraVarCarR() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.OraVarCarRColumn), dt750_001.OraVarCarRColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.OraVarCarRColumn), Value, dt750_001.OraVarCarRColumn.ColumnName)
            End Set
        End Property

        Public Property DatVarAnaR() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.DatVarAnaRColumn), dt750_001.DatVarAnaRColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.DatVarAnaRColumn), Value, dt750_001.DatVarAnaRColumn.ColumnName)
            End Set
        End Property

        Public Property OraVarAnaR() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.OraVarAnaRColumn), dt750_001.OraVarAnaRColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.OraVarAnaRColumn), Value, dt750_001.OraVarAnaRColumn.ColumnName)
            End Set
        End Property

        Public Property CodFisR() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.CodFisRColumn), dt750_001.CodFisRColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.CodFisRColumn), Value, dt750_001.CodFisRColumn.ColumnName)
            End Set
        End Property

        Public Property CodAnaSocR() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.CodAnaSocRColumn), dt750_001.CodAnaSocRColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.CodAnaSocRColumn), Value, dt750_001.CodAnaSocRColumn.ColumnName)
            End Set
        End Property

        Public Property CodFisSocDic_IRAP() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.CodFisSocDic_IRAPColumn), dt750_001.CodFisSocDic_IRAPColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.CodFisSocDic_IRAPColumn), Value, dt750_001.CodFisSocDic_IRAPColumn.ColumnName)
            End Set
        End Property

        Public Property CognomeR() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.CognomeRColumn), dt750_001.CognomeRColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.CognomeRColumn), Value, dt750_001.CognomeRColumn.ColumnName)
            End Set
        End Property

        Public Property NomeR() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.NomeRColumn), dt750_001.NomeRColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.NomeRColumn), Value, dt750_001.NomeRColumn.ColumnName)
            End Set
        End Property

        Public Property SessoR() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.SessoRColumn), dt750_001.SessoRColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' Tracing: "F" is written. "f" is not found, because String.Contains compares
                ' ordinally and is therefore case-sensitive, so only the message appears.
                Const ValoriAmmessiCol As String = " |M|F"
                If Not ValoriAmmessiCol.Contains(Value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla " & _
                    "colonna SessoR della tabella 750_001", Value.ToString))
                Else
                    MyBase.SetField(Me(dt750_001.SessoRColumn), Value, dt750_001.SessoRColumn.ColumnName)
                End If
            End Set
        End Property

        Public Property DatNasR() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.DatNasRColumn), dt750_001.DatNasRColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.DatNasRColumn), Value, dt750_001.DatNasRColumn.ColumnName)
            End Set
        End Property

        Public Property CodComNasR() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.CodComNasRColumn), dt750_001.CodComNasRColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.CodComNasRColumn), Value, dt750_001.CodComNasRColumn.ColumnName)
            End Set
        End Property

        Public Property ComNasR() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.ComNasRColumn), dt750_001.ComNasRColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.ComNasRColumn), Value, dt750_001.ComNasRColumn.ColumnName)
            End Set
        End Property

        Public Property ProNasR() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.ProNasRColumn), dt750_001.ProNasRColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.ProNasRColumn), Value, dt750_001.ProNasRColumn.ColumnName)
            End Set
        End Property

        Public Property CodCarR() As Int16
            Get
                Return MyBase.GetFieldShort(Me(dt750_001.CodCarRColumn), dt750_001.CodCarRColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                ' Tracing: 5 is written. 4 is not in the constant, so the message appears and
                ' CodCarR is left unchanged.
                Const ValoriAmmessiCol As String = "0|1|2|3|5|6|7|8|9"
                If Not ValoriAmmessiCol.Contains(Value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla " & _
                    "colonna CodCarR della tabella 750_001", Value.ToString))
                Else
                    MyBase.SetField(Me(dt750_001.CodCarRColumn), Value, dt750_001.CodCarRColumn.ColumnName)
                End If
            End Set
        End Property

        Public Property DatCarR() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.DatCarRColumn), dt750_001.DatCarRColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.DatCarRColumn), Value, dt750_001.DatCarRColumn.ColumnName)
            End Set
        End Property

        Public Property TelefonoR() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.TelefonoRColumn), dt750_001.TelefonoRColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.TelefonoRColumn), Value, dt750_001.TelefonoRColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Int16 with no allowed list, so every Int16 value is passed to SetField.
        ''' </summary>
        Public Property RifConv() As Int16
            Get
                Return MyBase.GetFieldShort(Me(dt750_001.RifConvColumn), dt750_001.RifConvColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                MyBase.SetField(Me(dt750_001.RifConvColumn), Value, dt750_001.RifConvColumn.ColumnName)
            End Set
        End Property

        Public Property NonInviareMail() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.NonInviareMailColumn), dt750_001.NonInviareMailColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.NonInviareMailColumn), Value, dt750_001.NonInviareMailColumn.ColumnName)
            End Set
        End Property

        Public Property MailInviataLaser() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.MailInviataLaserColumn), dt750_001.MailInviataLaserColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.MailInviataLaserColumn), Value, dt750_001.MailInviataLaserColumn.ColumnName)
            End Set
        End Property

        Public Property MailInviataImpTel() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.MailInviataImpTelColumn), dt750_001.MailInviataImpTelColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.MailInviataImpTelColumn), Value, dt750_001.MailInviataImpTelColumn.ColumnName)
            End Set
        End Property

        Public Property CodReg_Irap() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.CodReg_IrapColumn), dt750_001.CodReg_IrapColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.CodReg_IrapColumn), Value, dt750_001.CodReg_IrapColumn.ColumnName)
            End Set
        End Property

        Public Property DesReg_Irap() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.DesReg_IrapColumn), dt750_001.DesReg_IrapColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.DesReg_IrapColumn), Value, dt750_001.DesReg_IrapColumn.ColumnName)
            End Set
        End Property

        Public Property DatIniProc_IRAP() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.DatIniProc_IRAPColumn), dt750_001.DatIniProc_IRAPColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.DatIniProc_IRAPColumn), Value, dt750_001.DatIniProc_IRAPColumn.ColumnName)
            End Set
        End Property

        Public Property DatFinProc_IRAP() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.DatFinProc_IRAPColumn), dt750_001.DatFinProc_IRAPColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.DatFinProc_IRAPColumn), Value, dt750_001.DatFinProc_IRAPColumn.ColumnName)
            End Set
        End Property

        Public Property NoTerm_IRAP() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.NoTerm_IRAPColumn), dt750_001.NoTerm_IRAPColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.NoTerm_IRAPColumn), Value, dt750_001.NoTerm_IRAPColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' One-character flag without a check; any single character is passed on.
        ''' </summary>
        Public Property MailInviataIrap() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.MailInviataIrapColumn), dt750_001.MailInviataIrapColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.MailInviataIrapColumn), Value, dt750_001.MailInviataIrapColumn.ColumnName)
            End Set
        End Property

        Public Property MailImpTelIrap() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.MailImpTelIrapColumn), dt750_001.MailImpTelIrapColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.MailImpTelIrapColumn), Value, dt750_001.MailImpTelIrapColumn.ColumnName)
            End Set
        End Property

        Public Property MailInviataSaldoAcc() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.MailInviataSaldoAccColumn), dt750_001.MailInviataSaldoAccColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.MailInviataSaldoAccColumn), Value, dt750_001.MailInviataSaldoAccColumn.ColumnName)
            End Set
        End Property

        Public Property MailInviataIIAcc() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.MailInviataIIAccColumn), dt750_001.MailInviataIIAccColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.MailInviataIIAccColumn), Value, dt750_001.MailInviataIIAccColumn.ColumnName)
            End Set
        End Property

        Public Property MailInviataCirc() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.MailInviataCircColumn), dt750_001.MailInviataCircColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.MailInviataCircColumn), Value, dt750_001.MailInviataCircColumn.ColumnName)
            End Set
        End Property

        Public Property MailInviataVers() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.MailInviataVersColumn), dt750_001.MailInviataVersColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.MailInviataVersColumn), Value, dt750_001.MailInviataVersColumn.ColumnName)
            End Set
        End Property

        Public Property ForzaQuadro() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.ForzaQuadroColumn), dt750_001.ForzaQuadroColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.ForzaQuadroColumn), Value, dt750_001.ForzaQuadroColumn.ColumnName)
            End Set
        End Property

        Public Property CollImmobiliDis() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.CollImmobiliDisColumn), dt750_001.CollImmobiliDisColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.CollImmobiliDisColumn), Value, dt750_001.CollImmobiliDisColumn.ColumnName)
            End Set
        End Property

        Public Property VariazioneCodFis() As Int16
            Get
                Return MyBase.GetFieldShort(Me(dt750_001.VariazioneCodFisColumn), dt750_001.VariazioneCodFisColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                ' Only 0 and 1 are listed. 2 gives "2", which is not found, so the message appears
                ' and nothing is written.
                Const ValoriAmmessiCol As String = "0|1"
                If Not ValoriAmmessiCol.Contains(Value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla " & _
                    "colonna VariazioneCodFis della tabella 750_001", Value.ToString))
                Else
                    MyBase.SetField(Me(dt750_001.VariazioneCodFisColumn), Value, dt750_001.VariazioneCodFisColumn.ColumnName)
                End If
            End Set
        End Property

        Public Property StatoPost() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.StatoPostColumn), dt750_001.StatoPostColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' Same list as Stato, held as bridator own constant, so changing one list does not
                ' change the other. The single space is the blank choice for this one-character
                ' column.
                Const ValoriAmmessiCol As String = " |1|2|3|4"
                If Not ValoriAmmessiCol.Contains(Value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla " & _
                    "colonna StatoPost della tabella 750_001", Value.ToString))
                Else
                    MyBase.SetField(Me(dt750_001.StatoPostColumn), Value, dt750_001.StatoPostColumn.ColumnName)
                End If
            End Set
        End Property

        Public Property DatEffGiu() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.DatEffGiuColumn), dt750_001.DatEffGiuColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.DatEffGiuColumn), Value, dt750_001.DatEffGiuColumn.ColumnName)
            End Set
        End Property

        Public Property DatCarRPrec() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.DatCarRPrecColumn), dt750_001.DatCarRPrecColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.DatCarRPrecColumn), Value, dt750_001.DatCarRPrecColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Numeric status with no allowed list; every Int16 value goes to SetField.
        ''' </summary>
        Public Property StatoTelDich() As Int16
            Get
                Return MyBase.GetFieldShort(Me(dt750_001.StatoTelDichColumn), dt750_001.StatoTelDichColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                MyBase.SetField(Me(dt750_001.StatoTelDichColumn), Value, dt750_001.StatoTelDichColumn.ColumnName)
            End Set
        End Property

        Public Property StatoTelDichIrap() As Int16
            Get
                Return MyBase.GetFieldShort(Me(dt750_001.StatoTelDichIrapColumn), dt750_001.StatoTelDichIrapColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                MyBase.SetField(Me(dt750_001.StatoTelDichIrapColumn), Value, dt750_001.StatoTelDichIrapColumn.ColumnName)
            End Set
        End Property

        Public Property ImpresaSociale() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.ImpresaSocialeColumn), dt750_001.ImpresaSocialeColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.ImpresaSocialeColumn), Value, dt750_001.ImpresaSocialeColumn.ColumnName)
            End Set
        End Property

        Public Property Art32Quater() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.Art32QuaterColumn), dt750_001.Art32QuaterColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.Art32QuaterColumn), Value, dt750_001.Art32QuaterColumn.ColumnName)
            End Set
        End Property

        Public Property MailInviataVer() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.MailInviataVerColumn), dt750_001.MailInviataVerColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.MailInviataVerColumn), Value, dt750_001.MailInviataVerColumn.ColumnName)
            End Set
        End Property

        Public Property MailInviataRiep() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.MailInviataRiepColumn), dt750_001.MailInviataRiepColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.MailInviataRiepColumn), Value, dt750_001.MailInviataRiepColumn.ColumnName)
            End Set
        End Property

        Public Property MailInvVersamenti() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.MailInvVersamentiColumn), dt750_001.MailInvVersamentiColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.MailInvVersamentiColumn), Value, dt750_001.MailInvVersamentiColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Three characters at most, as for KEYCAF; there is no allowed list.
        ''' </summary>
        Public Property CodCafCassFisc() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.CodCafCassFiscColumn), dt750_001.CodCafCassFiscColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.CodCafCassFiscColumn), Value, dt750_001.CodCafCassFiscColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Int16 with no allowed list, like the other StatoOTP properties below.
        ''' </summary>
        Public Property StatoOTPImpTelRedd() As Int16
            Get
                Return MyBase.GetFieldShort(Me(dt750_001.StatoOTPImpTelReddColumn), dt750_001.StatoOTPImpTelReddColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                MyBase.SetField(Me(dt750_001.StatoOTPImpTelReddColumn), Value, dt750_001.StatoOTPImpTelReddColumn.ColumnName)
            End Set
        End Property

        Public Property StatoOTPImpTelIrap() As Int16
            Get
                Return MyBase.GetFieldShort(Me(dt750_001.StatoOTPImpTelIrapColumn), dt750_001.StatoOTPImpTelIrapColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                MyBase.SetField(Me(dt750_001.StatoOTPImpTelIrapColumn), Value, dt750_001.StatoOTPImpTelIrapColumn.ColumnName)
            End Set
        End Property

        Public Property StatoOTPImpTelRipUt() As Int16
            Get
                Return MyBase.GetFieldShort(Me(dt750_001.StatoOTPImpTelRipUtColumn), dt750_001.StatoOTPImpTelRipUtColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                MyBase.SetField(Me(dt750_001.StatoOTPImpTelRipUtColumn), Value, dt750_001.StatoOTPImpTelRipUtColumn.ColumnName)
            End Set
        End Property

        Public Property StatoOTPCreOn() As Int16
            Get
                Return MyBase.GetFieldShort(Me(dt750_001.StatoOTPCreOnColumn), dt750_001.StatoOTPCreOnColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                MyBase.SetField(Me(dt750_001.StatoOTPCreOnColumn), Value, dt750_001.StatoOTPCreOnColumn.ColumnName)
            End Set
        End Property

        Public Property DatCesxPartSoci() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.DatCesxPartSociColumn), dt750_001.DatCesxPartSociColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.DatCesxPartSociColumn), Value, dt750_001.DatCesxPartSociColumn.ColumnName)
            End Set
        End Property

        Public Property ImmSeqEse() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.ImmSeqEseColumn), dt750_001.ImmSeqEseColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.ImmSeqEseColumn), Value, dt750_001.ImmSeqEseColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Second key value. It must be set, together with KeyDic, before the row is added. "1000"
        ''' is refused by the column's MaxLength of three.
        ''' </summary>
        Public Property Sys_NumArc() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_001.Sys_NumArcColumn), dt750_001.Sys_NumArcColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_001.Sys_NumArcColumn), Value, dt750_001.Sys_NumArcColumn.ColumnName)

            End Set
        End Property
        ''' <summary>
        ''' Read through GetFieldInt, because Sys_Identity is the Int32 column. AutoIncrement
        ''' normally supplies the value when the row is created. The column also accepts a value
        ''' written by hand, but DBNull is never allowed here.
        ''' </summary>
        Public Property Sys_Identity() As Integer
            Get
                Return MyBase.GetFieldInt(Me(dt750_001.Sys_IdentityColumn), dt750_001.Sys_IdentityColumn.ColumnName)
            End Get
            Set(ByVal Value As Integer)
                MyBase.SetField(Me(dt750_001.Sys_IdentityColumn), Value, dt750_001.Sys_IdentityColumn.ColumnName)

            End Set
        End Property


    End Class


End Class
