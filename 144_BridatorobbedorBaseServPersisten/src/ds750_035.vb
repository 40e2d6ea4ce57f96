' Defines a typed DataSet that holds one table, 750_035. Its rows carry short string keys and
' flags, a long run of Decimal amounts that are mostly paired with an I_-prefixed twin column, and
' a few Int16, Int32 and Int64 counters. The dataset either builds its table from code in
' InitClass or rebuilds it from a serialized schema. InitVars then binds the cached column fields
' by name, and the column properties, typed row accessors and FindByKey all reach the columns
' through those fields. Rows come from New_750_035Row, which relies on NewRowFromBuilder to
' produce _750_035Row objects; each row caches its table once and sends every read and write
' through the DataRowBase helpers. A unique constraint on ChiavePadre, ChiaveCustom and Sys_NumArc
' serves as the primary key that FindByKey searches, so a new column has to be added to the field
' list, InitClass, InitVars, the column properties and the row class together.
Option Explicit On
Option Strict Off

Imports Bridator.Framework.Base.Serv_DefBase
Imports System
Imports System.Collections
Imports System.Data

<System.Serializable(), System.Diagnostics.DebuggerStepThrough()> _
Partial Public Class ds750_035
    Inherits DataSetBase

    ''' <summary>
    ''' Cached typed reference to the single table. InitClass sets it when the dataset is built from
    ''' code, and InitVars sets it again after deserialization or cloning. It stays Nothing when a
    ''' deserialized schema has no table named 750_035, and the _750_035 property then returns
    ''' Nothing as well.
    ''' </summary>
    Private dt750_035 As _750_035DataTable


    ''' <summary>
    ''' InitClass runs straight away, so a dataset built with this constructor already holds the
    ''' table and _750_035 is not Nothing when New returns.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitClass()
    End Sub

    ''' <summary>
    ''' This is the deserialization path. SerializationInfo.GetValue throws SerializationException
    ''' when the stream has no XmlSchema entry, so the stream must contain that entry. An entry that
    ''' is present but Nothing falls through to the Else branch, and the layout then comes from
    ''' InitClass.
    ''' </summary>
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), String)
        If Not (strSchema Is Nothing) Then
            ' The schema is read first into a throwaway plain DataSet. That lets its table list,
            ' name and constraint setting be inspected before anything is copied into this
            ' instance.
            Dim ds As System.Data.DataSet = New System.Data.DataSet()
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            ' The typed table is added before Merge runs. Merge pairs tables by name, so the
            ' columns described in the schema land in this _750_035DataTable rather than in a new
            ' plain DataTable. The constructor used here copies only the table name, which is why
            ' the merge step is still needed to get any columns.
            If Not (ds.Tables("750_035") Is Nothing) Then
                Me.Tables.Add(New _750_035DataTable(ds.Tables("750_035")))
            End If
            ' The dataset name and the constraint setting are taken from the stream. A stream
            ' written with EnforceConstraints False therefore comes back with duplicate keys
            ' allowed, unlike a dataset built by InitClass.
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            ' MissingSchemaAction.Add lets Merge create every column the schema defines inside the
            ' still empty typed table. It also adds any other tables in the schema as plain
            ' DataTables. preserveChanges False has nothing to protect here because ds holds
            ' schema only and no rows.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' InitVars has to follow Merge. Before Merge the typed table has no columns, so every
            ' dc field would be bound to Nothing and the first typed row access would fail with
            ' NullReferenceException.
            Me.InitVars()
        Else
            ' With no schema in the stream the table is built from code, so its columns, MaxLength
            ' limits and key constraint come from InitClass and not from the stream.
            Me.InitClass()
        End If
        ' GetSerializationData is the DataSet base method that reads the row data of the stream.
        ' It runs after the schema step, so the incoming rows find the columns they need and are
        ' created through NewRowFromBuilder as typed rows.
        Me.GetSerializationData(info, context)
    End Sub

    ''' <summary>
    ''' Re-binds the cached table field by name, then lets the table re-bind its own column fields.
    ''' CType throws InvalidCastException if a table named 750_035 exists but is a plain DataTable.
    ''' A missing table leaves the field Nothing and skips the column step without an error.
    ''' </summary>
    Friend Sub InitVars()
        Me.dt750_035 = CType(MyBase.Tables("750_035"), _750_035DataTable)
        If Not (Me.dt750_035 Is Nothing) Then
            Me.dt750_035.InitVars()
        End If
    End Sub

    ''' <summary>
    ''' Builds the schema from code: the dataset name, constraint enforcement, and one new table.
    ''' The table's constructor runs its own InitClass, which creates all the columns and the key
    ''' constraint before the table is added here.
    ''' </summary>
    Private Sub InitClass()
        DataSetName = "ds750_035"
        ' With EnforceConstraints True, the table's unique key is checked on each add and on each
        ' key change. A second row with the same ChiavePadre, ChiaveCustom and Sys_NumArc triple
        ' raises ConstraintException at that moment rather than when enforcement is switched on
        ' later.
        EnforceConstraints = True
        Me.dt750_035 = New _750_035DataTable()
        ' Putting the table into Tables is what lets MyBase.Tables("750_035") in InitVars and the
        ' loop in GetTabellaByType find it. Assigning the cached field alone would not make the
        ' table visible to either of them.
        Me.Tables.Add(Me.dt750_035)
    End Sub

    ''' <summary>
    ''' Imposta su false la proprietà ShouldSerializeTables del dataset
    ''' </summary>
    ''' <returns>false</returns>
    ''' <remarks>La funzione è eseguita automaticamente in fase di serializzazione</remarks>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        ' Returns a constant, so the result does not depend on which tables or rows this instance
        ' holds. The Relations override below works the same way.
        Return False
    End Function

    ''' <summary>
    ''' Imposta su false la proprietà ShouldSerializeRelations del dataset
    ''' </summary>
    ''' <returns>false</returns>
    ''' <remarks>La funzione è eseguita automaticamente in fase di serializzazione</remarks>
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Ritorna la datatable tipizzata in base ai parametri passati
    ''' </summary>
    ''' <param name="objtype">Classe della tabella fisica da cercare nell'insieme delle tabelle fisiche del dataset</param>
    ''' <returns>datatable della classe passata</returns>
    Public Function GetTabellaByType(ByVal objtype As System.Type) As DataTableBase
        ' Walks Tables in collection order and returns the first table whose runtime type equals
        ' objtype exactly. Object.Equals on two Type objects does not follow inheritance.
        ' GetType(_750_035DataTable) returns the table, but GetType(DataTableBase) returns Nothing
        ' even though _750_035DataTable derives from it.
        For Each objTable As System.Data.DataTable In Tables
            If Object.Equals(objTable.GetType, objtype) Then
                ' The cast succeeds only for types derived from DataTableBase. A plain DataTable
                ' added by the deserialization Merge would match GetType(DataTable), and this
                ' CType would then throw InvalidCastException instead of returning a value.
                Return CType(objTable, DataTableBase)
            End If
        Next
        ' Also reached when objtype is Nothing, because a table's GetType never equals Nothing. An
        ' empty Tables collection ends here as well, since the loop body never runs.
        Return Nothing
    End Function


    Public ReadOnly Property _750_035() As _750_035DataTable
        Get
            ' Returns the cached field instead of looking the table up by name, so the result
            ' reflects the last InitClass or InitVars call. After deserialization from a schema
            ' without a 750_035 table the result is Nothing.
            Return Me.dt750_035
        End Get
    End Property

    ''' <summary>
    ''' The override keeps DataSet as its declared return type, so callers still cast the result to
    ''' ds750_035 before they can reach the _750_035 property of the copy.
    ''' </summary>
    Public Overrides Function Clone() As DataSet
        ' The base clone builds a new instance of this class with bridator own table objects.
        Dim tmp As ds750_035 = CType(MyBase.Clone(), ds750_035)
        ' Without this, the clone's cached table field would still point to this instance's table
        ' rather than bridator own.
        tmp.InitVars()
        Return tmp
    End Function


    <System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class _750_035DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable


        ''' <summary>
        ''' One field per column, bound by name in InitVars. A field stays Nothing when bridator column
        ''' is missing from the table.
        ''' </summary>
        Private dcFLAG As DataColumn
        Private dcDatVar As DataColumn
        Private dcOraVar As DataColumn
        Private dcFlagEdit As DataColumn
        Private dcChiavePadre As DataColumn
        Private dcChiaveCustom As DataColumn
        Private dcDicOrig As DataColumn
        Private dcCalc_X As DataColumn
        Private dcDatPre As DataColumn
        Private dcDataVer As DataColumn
        Private dcNumVer As DataColumn
        Private dcSalIrap As DataColumn
        Private dcAcc1Irap As DataColumn
        Private dcAcc2Irap As DataColumn
        Private dcImpSostQ49 As DataColumn
        Private dcAcc1Etica As DataColumn
        Private dcDirCamPrinc As DataColumn
        Private dcDirCamUniLoc As DataColumn
        Private dcDirCamTot As DataColumn
        Private dcIvaStuE As DataColumn
        Private dcIvaStuF As DataColumn
        Private dcIvaStuG As DataColumn
        Private dcIvaStu As DataColumn
        Private dcSalSostQ8 As DataColumn
        Private dcImpSostQ14 As DataColumn
        Private dcImpSostQ19 As DataColumn
        Private dcImpSostQ24 As DataColumn
        Private dcImpSostQ25c4 As DataColumn
        Private dcImpSostQ25c6 As DataColumn
        Private dcImpSostQ28 As DataColumn
        Private dcImpSostQ69_1 As DataColumn
        Private dcImpSosNoleggio As DataColumn
        Private dcImpSostQ92 As DataColumn
        Private dcImpSostQ93 As DataColumn
        Private dcSalSostT10 As DataColumn
        Private dcSalSostT29 As DataColumn
        Private dcSalSostT105T106 As DataColumn
        Private dcSalSostM17 As DataColumn
        Private dcSalSostM18 As DataColumn
        Private dcSostM_SezVII As DataColumn
        Private dcTotSaldo As DataColumn
        Private dcAcc2Etica As DataColumn
        Private dcAcc2IVAFE As DataColumn
        Private dcAcc2IVIE As DataColumn
        Private dcTot2Acc As DataColumn
        Private dcDirCamVersSede As DataColumn
        ''' <summary>
        ''' The I_ fields reuse the names of the block above with an I_ prefix, in much the same
        ''' order. Lookups in InitVars go by name and not by position, so the order of these
        ''' declarations has no effect on which column a field is bound to.
        ''' </summary>
        Private dcI_SalIrap As DataColumn
        Private dcI_Acc1Irap As DataColumn
        Private dcI_Acc2Irap As DataColumn
        Private dcI_ImpSostQ49 As DataColumn
        Private dcI_Acc1Etica As DataColumn
        Private dcI_DirCamPrinc As DataColumn
        Private dcI_DirCamUniLoc As DataColumn
        Private dcI_DirCamTot As DataColumn
        Private dcI_IvaStuE As DataColumn
        Private dcI_IvaStuF As DataColumn
        Private dcI_IvaStuG As DataColumn
        Private dcI_IvaStu As DataColumn
        Private dcI_SalSostQ8 As DataColumn
        Private dcI_ImpSostQ14 As DataColumn
        Private dcI_ImpSostQ19 As DataColumn
        Private dcI_ImpSostQ24 As DataColumn
        Private dcI_ImpSostQ25c4 As DataColumn
        Private dcI_ImpSostQ25c6 As DataColumn
        Private dcI_ImpSostQ28 As DataColumn
        Private dcI_ImpSostQ69_1 As DataColumn
        Private dcI_ImpSosNoleggio As DataColumn
        Private dcI_ImpSostQ92 As DataColumn
        Private dcI_ImpSostQ93 As DataColumn
        Private dcI_SalSostT10 As DataColumn
        Private dcI_SalSostT29 As DataColumn
        Private dcI_SalSostT105T106 As DataColumn
        Private dcI_SalSostM17 As DataColumn
        Private dcI_SalSostM18 As DataColumn
        Private dcI_SostM_SezVII As DataColumn
        ''' <summary>
        ''' I_EccVers09, I_EccVersVS, I_EccVersTS and I_EccVers50 exist only in I_ form. No field
        ''' without the prefix shares their stems in this class.
        ''' </summary>
        Private dcI_EccVers09 As DataColumn
        Private dcI_EccVersVS As DataColumn
        Private dcI_EccVersTS As DataColumn
        Private dcI_EccVers50 As DataColumn
        Private dcI_TotSaldo As DataColumn
        Private dcI_Acc2Etica As DataColumn
        Private dcI_Acc2IVAFE As DataColumn
        Private dcI_Acc2IVIE As DataColumn
        Private dcI_Tot2Acc As DataColumn
        Private dcI_DirCamVersSede As DataColumn
        ''' <summary>
        ''' Most _Comp fields hold Decimal columns. Ecc_Comp and I_Ecc_Comp are the exceptions:
        ''' InitClass creates them as Int64 columns.
        ''' </summary>
        Private dcIrap_Comp As DataColumn
        Private dcT_Comp As DataColumn
        Private dcTSez7_Comp As DataColumn
        Private dcMSez7_Comp As DataColumn
        Private dcQSez3_Comp As DataColumn
        Private dcQSez4_Comp As DataColumn
        Private dcQSez6A_Comp As DataColumn
        Private dcQSez6BQ25c4_Comp As DataColumn
        Private dcQSez6BQ25c6_Comp As DataColumn
        Private dcQSez6BQ28_Comp As DataColumn
        Private dcEtica_Comp As DataColumn
        Private dcQSez20_Comp As DataColumn
        Private dcQSez23AB As DataColumn
        Private dcQSez23C As DataColumn
        Private dcEcc_Comp As DataColumn
        Private dcI_Irap_Comp As DataColumn
        Private dcI_T_Comp As DataColumn
        Private dcI_TSez7_Comp As DataColumn
        Private dcI_MSez7_Comp As DataColumn
        Private dcI_QSez3_Comp As DataColumn
        Private dcI_QSez4_Comp As DataColumn
        Private dcI_QSez6A_Comp As DataColumn
        Private dcI_QSez6BQ25c4_Comp As DataColumn
        Private dcI_QSez6BQ25c6_Comp As DataColumn
        Private dcI_QSez6BQ28_Comp As DataColumn
        Private dcI_Etica_Comp As DataColumn
        Private dcI_QSez20_Comp As DataColumn
        Private dcI_QSez23AB As DataColumn
        Private dcI_QSez23C As DataColumn
        Private dcI_Ecc_Comp As DataColumn
        ''' <summary>
        ''' SalIVAFE, Acc1IVAFE, SalIVIE and Acc1IVIE are declared apart from Acc2IVAFE and Acc2IVIE
        ''' further up. Each one still names a distinct column of its own, and the position of a
        ''' declaration links none of them.
        ''' </summary>
        Private dcSalIVAFE As DataColumn
        Private dcAcc1IVAFE As DataColumn
        Private dcSalIVIE As DataColumn
        Private dcAcc1IVIE As DataColumn
        Private dcQSez24Q102 As DataColumn
        Private dcIVAFE_Comp As DataColumn
        Private dcIVIE_Comp As DataColumn
        Private dcI_SalIVAFE As DataColumn
        Private dcI_Acc1IVAFE As DataColumn
        Private dcI_SalIVIE As DataColumn
        Private dcI_Acc1IVIE As DataColumn
        Private dcI_QSez24Q102 As DataColumn
        Private dcI_IVAFE_Comp As DataColumn
        Private dcI_IVIE_Comp As DataColumn
        ''' <summary>
        ''' Apart from the Ecc_Comp pair, these X fields are the only Int64 columns of the table.
        ''' Their row properties read through GetFieldlong rather than GetFieldDec and take Long
        ''' values in their setters.
        ''' </summary>
        Private dcX2Comp As DataColumn
        Private dcX4Comp As DataColumn
        Private dcX20Comp As DataColumn
        Private dcX23Comp As DataColumn
        Private dcI_X2Comp As DataColumn
        Private dcI_X20Comp As DataColumn
        Private dcI_X23Comp As DataColumn
        Private dcI_X4Comp As DataColumn
        ''' <summary>
        ''' The Q96, Q97, Q101 and Q105 amounts were placed after the X counters. They are ordinary
        ''' Decimal columns, each with an I_ twin further down the list.
        ''' </summary>
        Private dcImpSostQ96 As DataColumn
        Private dcImpSostQ97 As DataColumn
        Private dcImpSostQ101_1 As DataColumn
        Private dcImpSostQ101_2 As DataColumn
        Private dcImpSostQ105 As DataColumn
        Private dcSalSostT39 As DataColumn
        Private dcSalSostT105T106_II As DataColumn
        Private dcSalSostT107T108 As DataColumn
        Private dcSostM_SezVII_I As DataColumn
        Private dcI_ImpSostQ96 As DataColumn
        Private dcI_ImpSostQ97 As DataColumn
        Private dcI_ImpSostQ101_1 As DataColumn
        Private dcI_ImpSostQ101_2 As DataColumn
        Private dcI_ImpSostQ105 As DataColumn
        Private dcI_SalSostT39 As DataColumn
        Private dcI_SalSostT105T106_II As DataColumn
        Private dcI_SalSostT107T108 As DataColumn
        Private dcI_SostM_SezVII_I As DataColumn
        ''' <summary>
        ''' ImpSost23_Q96 and ImpSost23_Q97 differ from ImpSostQ96 and ImpSostQ97 only by the 23_
        ''' infix. A typo between the two forms binds the wrong column without any error.
        ''' </summary>
        Private dcImpSost23_Q96 As DataColumn
        Private dcImpSost23_Q97 As DataColumn
        Private dcI_ImpSost23_Q96 As DataColumn
        Private dcI_ImpSost23_Q97 As DataColumn
        ''' <summary>
        ''' ImpSostQ92Sup3_2 and ImpSostQ93Sup3_2 are separate columns from ImpSostQ92 and
        ''' ImpSostQ93, and the two pairs do not share storage. Each of the four has its own I_ twin
        ''' right below.
        ''' </summary>
        Private dcImpSostQ92Sup3_2 As DataColumn
        Private dcImpSostQ93Sup3_2 As DataColumn
        Private dcI_ImpSostQ92Sup3_2 As DataColumn
        Private dcI_ImpSostQ93Sup3_2 As DataColumn
        ''' <summary>
        ''' The three Sys_ fields close the layout. Sys_NumArc is the third part of the key,
        ''' Sys_Identity is the auto-increment counter, and Sys_NumDic is a required Int32 column
        ''' with no default value.
        ''' </summary>
        Private dcSys_NumArc As DataColumn
        Private dcSys_Identity As DataColumn
        Private dcSys_NumDic As DataColumn

        ''' <summary>
        ''' Builds a fresh table with bridator own column layout and the fixed database, year and program
        ''' values. Keep these values the same as in the constructor below.
        ''' </summary>
        Friend Sub New()
            ' The name given to the base constructor is the key the dataset uses in
            ' Tables("750_035"). Changing it here without changing those lookups leaves the
            ' dataset's cached field Nothing after InitVars.
            MyBase.New("750_035")
            ' InitClass runs before the remaining settings, so the columns and the key constraint
            ' already exist when the base class properties are assigned.
            Me.InitClass()
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' Used by the dataset's deserialization constructor, where the columns arrive afterwards
        ''' through Merge. This constructor does not call InitClass, so the table it returns starts
        ''' with no columns and no key constraint of its own.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            ' The name comes from the source table, which the dataset has already found under
            ' "750_035". That shared name is what lets Merge pair the two tables afterwards.
            MyBase.New(table.TableName)
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' Each string must match the column name in the schema exactly. Renaming a column without
        ''' updating bridator string here leaves that field Nothing without any error.
        ''' </summary>
        Friend Sub InitVars()
            ' Columns(name) returns Nothing for an unknown name instead of throwing. A mismatch
            ' therefore shows up later as a NullReferenceException, the first time a row property
            ' reads ColumnName from the unbound field.
            Me.dcFLAG = MyBase.Columns("FLAG")
            Me.dcDatVar = MyBase.Columns("DatVar")
            Me.dcOraVar = MyBase.Columns("OraVar")
            Me.dcFlagEdit = MyBase.Columns("FlagEdit")
            Me.dcChiavePadre = MyBase.Columns("ChiavePadre")
            Me.dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            Me.dcDicOrig = MyBase.Columns("DicOrig")
            Me.dcCalc_X = MyBase.Columns("Calc_X")
            Me.dcDatPre = MyBase.Columns("DatPre")
            Me.dcDataVer = MyBase.Columns("DataVer")
            Me.dcNumVer = MyBase.Columns("NumVer")
            ' The Decimal amounts start here. Each lookup stands alone, so swapping two of these
            ' lines changes nothing, while a misspelled string affects only that one field.
            Me.dcSalIrap = MyBase.Columns("SalIrap")
            Me.dcAcc1Irap = MyBase.Columns("Acc1Irap")
            Me.dcAcc2Irap = MyBase.Columns("Acc2Irap")
            Me.dcImpSostQ49 = MyBase.Columns("ImpSostQ49")
            Me.dcAcc1Etica = MyBase.Columns("Acc1Etica")
            Me.dcDirCamPrinc = MyBase.Columns("DirCamPrinc")
            Me.dcDirCamUniLoc = MyBase.Columns("DirCamUniLoc")
            Me.dcDirCamTot = MyBase.Columns("DirCamTot")
            Me.dcIvaStuE = MyBase.Columns("IvaStuE")
            Me.dcIvaStuF = MyBase.Columns("IvaStuF")
            Me.dcIvaStuG = MyBase.Columns("IvaStuG")
            Me.dcIvaStu = MyBase.Columns("IvaStu")
            Me.dcSalSostQ8 = MyBase.Columns("SalSostQ8")
            Me.dcImpSostQ14 = MyBase.Columns("ImpSostQ14")
            Me.dcImpSostQ19 = MyBase.Columns("ImpSostQ19")
            Me.dcImpSostQ24 = MyBase.Columns("ImpSostQ24")
            Me.dcImpSostQ25c4 = MyBase.Columns("ImpSostQ25c4")
            Me.dcImpSostQ25c6 = MyBase.Columns("ImpSostQ25c6")
            Me.dcImpSostQ28 = MyBase.Columns("ImpSostQ28")
            Me.dcImpSostQ69_1 = MyBase.Columns("ImpSostQ69_1")
            Me.dcImpSosNoleggio = MyBase.Columns("ImpSosNoleggio")
            Me.dcImpSostQ92 = MyBase.Columns("ImpSostQ92")
            Me.dcImpSostQ93 = MyBase.Columns("ImpSostQ93")
            Me.dcSalSostT10 = MyBase.Columns("SalSostT10")
            Me.dcSalSostT29 = MyBase.Columns("SalSostT29")
            Me.dcSalSostT105T106 = MyBase.Columns("SalSostT105T106")
            Me.dcSalSostM17 = MyBase.Columns("SalSostM17")
            Me.dcSalSostM18 = MyBase.Columns("SalSostM18")
            Me.dcSostM_SezVII = MyBase.Columns("SostM_SezVII")
            ' TotSaldo, Tot2Acc and DirCamVersSede are bound like the other amounts. No line here
            ' relates a total to its parts.
            Me.dcTotSaldo = MyBase.Columns("TotSaldo")
            Me.dcAcc2Etica = MyBase.Columns("Acc2Etica")
            Me.dcAcc2IVAFE = MyBase.Columns("Acc2IVAFE")
            Me.dcAcc2IVIE = MyBase.Columns("Acc2IVIE")
            Me.dcTot2Acc = MyBase.Columns("Tot2Acc")
            Me.dcDirCamVersSede = MyBase.Columns("DirCamVersSede")
            ' The "I_" columns pair with the unprefixed ones above and are bound by separate
            ' names, so adding a column means adding both bridator field and bridator lookup.
            Me.dcI_SalIrap = MyBase.Columns("I_SalIrap")
            Me.dcI_Acc1Irap = MyBase.Columns("I_Acc1Irap")
            Me.dcI_Acc2Irap = MyBase.Columns("I_Acc2Irap")
            Me.dcI_ImpSostQ49 = MyBase.Columns("I_ImpSostQ49")
            Me.dcI_Acc1Etica = MyBase.Columns("I_Acc1Etica")
            Me.dcI_DirCamPrinc = MyBase.Columns("I_DirCamPrinc")
            Me.dcI_DirCamUniLoc = MyBase.Columns("I_DirCamUniLoc")
            Me.dcI_DirCamTot = MyBase.Columns("I_DirCamTot")
            Me.dcI_IvaStuE = MyBase.Columns("I_IvaStuE")
            Me.dcI_IvaStuF = MyBase.Columns("I_IvaStuF")
            Me.dcI_IvaStuG = MyBase.Columns("I_IvaStuG")
            Me.dcI_IvaStu = MyBase.Columns("I_IvaStu")
            Me.dcI_SalSostQ8 = MyBase.Columns("I_SalSostQ8")
            Me.dcI_ImpSostQ14 = MyBase.Columns("I_ImpSostQ14")
            Me.dcI_ImpSostQ19 = MyBase.Columns("I_ImpSostQ19")
            Me.dcI_ImpSostQ24 = MyBase.Columns("I_ImpSostQ24")
            Me.dcI_ImpSostQ25c4 = MyBase.Columns("I_ImpSostQ25c4")
            Me.dcI_ImpSostQ25c6 = MyBase.Columns("I_ImpSostQ25c6")
            Me.dcI_ImpSostQ28 = MyBase.Columns("I_ImpSostQ28")
            Me.dcI_ImpSostQ69_1 = MyBase.Columns("I_ImpSostQ69_1")
            Me.dcI_ImpSosNoleggio = MyBase.Columns("I_ImpSosNoleggio")
            Me.dcI_ImpSostQ92 = MyBase.Columns("I_ImpSostQ92")
            Me.dcI_ImpSostQ93 = MyBase.Columns("I_ImpSostQ93")
            Me.dcI_SalSostT10 = MyBase.Columns("I_SalSostT10")
            Me.dcI_SalSostT29 = MyBase.Columns("I_SalSostT29")
            Me.dcI_SalSostT105T106 = MyBase.Columns("I_SalSostT105T106")
            Me.dcI_SalSostM17 = MyBase.Columns("I_SalSostM17")
            Me.dcI_SalSostM18 = MyBase.Columns("I_SalSostM18")
            Me.dcI_SostM_SezVII = MyBase.Columns("I_SostM_SezVII")
            ' The four I_EccVers names are looked up like the others, and each binds to the
            ' Decimal column of the same name created in InitClass.
            Me.dcI_EccVers09 = MyBase.Columns("I_EccVers09")
            Me.dcI_EccVersVS = MyBase.Columns("I_EccVersVS")
            Me.dcI_EccVersTS = MyBase.Columns("I_EccVersTS")
            Me.dcI_EccVers50 = MyBase.Columns("I_EccVers50")
            Me.dcI_TotSaldo = MyBase.Columns("I_TotSaldo")
            Me.dcI_Acc2Etica = MyBase.Columns("I_Acc2Etica")
            Me.dcI_Acc2IVAFE = MyBase.Columns("I_Acc2IVAFE")
            Me.dcI_Acc2IVIE = MyBase.Columns("I_Acc2IVIE")
            Me.dcI_Tot2Acc = MyBase.Columns("I_Tot2Acc")
            Me.dcI_DirCamVersSede = MyBase.Columns("I_DirCamVersSede")
            ' The _Comp lookups begin here. Ecc_Comp and I_Ecc_Comp bind to Int64 columns, but the
            ' lookup itself does not care about the column type.
            Me.dcIrap_Comp = MyBase.Columns("Irap_Comp")
            Me.dcT_Comp = MyBase.Columns("T_Comp")
            Me.dcTSez7_Comp = MyBase.Columns("TSez7_Comp")
            Me.dcMSez7_Comp = MyBase.Columns("MSez7_Comp")
            Me.dcQSez3_Comp = MyBase.Columns("QSez3_Comp")
            Me.dcQSez4_Comp = MyBase.Columns("QSez4_Comp")
            Me.dcQSez6A_Comp = MyBase.Columns("QSez6A_Comp")
            Me.dcQSez6BQ25c4_Comp = MyBase.Columns("QSez6BQ25c4_Comp")
            Me.dcQSez6BQ25c6_Comp = MyBase.Columns("QSez6BQ25c6_Comp")
            Me.dcQSez6BQ28_Comp = MyBase.Columns("QSez6BQ28_Comp")
            Me.dcEtica_Comp = MyBase.Columns("Etica_Comp")
            Me.dcQSez20_Comp = MyBase.Columns("QSez20_Comp")
            Me.dcQSez23AB = MyBase.Columns("QSez23AB")
            Me.dcQSez23C = MyBase.Columns("QSez23C")
            Me.dcEcc_Comp = MyBase.Columns("Ecc_Comp")
            Me.dcI_Irap_Comp = MyBase.Columns("I_Irap_Comp")
            Me.dcI_T_Comp = MyBase.Columns("I_T_Comp")
            Me.dcI_TSez7_Comp = MyBase.Columns("I_TSez7_Comp")
            Me.dcI_MSez7_Comp = MyBase.Columns("I_MSez7_Comp")
            Me.dcI_QSez3_Comp = MyBase.Columns("I_QSez3_Comp")
            Me.dcI_QSez4_Comp = MyBase.Columns("I_QSez4_Comp")
            Me.dcI_QSez6A_Comp = MyBase.Columns("I_QSez6A_Comp")
            Me.dcI_QSez6BQ25c4_Comp = MyBase.Columns("I_QSez6BQ25c4_Comp")
            Me.dcI_QSez6BQ25c6_Comp = MyBase.Columns("I_QSez6BQ25c6_Comp")
            Me.dcI_QSez6BQ28_Comp = MyBase.Columns("I_QSez6BQ28_Comp")
            Me.dcI_Etica_Comp = MyBase.Columns("I_Etica_Comp")
            Me.dcI_QSez20_Comp = MyBase.Columns("I_QSez20_Comp")
            Me.dcI_QSez23AB = MyBase.Columns("I_QSez23AB")
            Me.dcI_QSez23C = MyBase.Columns("I_QSez23C")
            Me.dcI_Ecc_Comp = MyBase.Columns("I_Ecc_Comp")
            ' These IVAFE and IVIE names are looked up separately from Acc2IVAFE and Acc2IVIE
            ' above, so each name binds its own column even though the stems are shared.
            Me.dcSalIVAFE = MyBase.Columns("SalIVAFE")
            Me.dcAcc1IVAFE = MyBase.Columns("Acc1IVAFE")
            Me.dcSalIVIE = MyBase.Columns("SalIVIE")
            Me.dcAcc1IVIE = MyBase.Columns("Acc1IVIE")
            Me.dcQSez24Q102 = MyBase.Columns("QSez24Q102")
            Me.dcIVAFE_Comp = MyBase.Columns("IVAFE_Comp")
            Me.dcIVIE_Comp = MyBase.Columns("IVIE_Comp")
            Me.dcI_SalIVAFE = MyBase.Columns("I_SalIVAFE")
            Me.dcI_Acc1IVAFE = MyBase.Columns("I_Acc1IVAFE")
            Me.dcI_SalIVIE = MyBase.Columns("I_SalIVIE")
            Me.dcI_Acc1IVIE = MyBase.Columns("I_Acc1IVIE")
            Me.dcI_QSez24Q102 = MyBase.Columns("I_QSez24Q102")
            Me.dcI_IVAFE_Comp = MyBase.Columns("I_IVAFE_Comp")
            Me.dcI_IVIE_Comp = MyBase.Columns("I_IVIE_Comp")
            ' The X lookups bind Int64 columns. I_X4Comp is bound after I_X20Comp and I_X23Comp,
            ' which has no effect because binding goes by name.
            Me.dcX2Comp = MyBase.Columns("X2Comp")
            Me.dcX4Comp = MyBase.Columns("X4Comp")
            Me.dcX20Comp = MyBase.Columns("X20Comp")
            Me.dcX23Comp = MyBase.Columns("X23Comp")
            Me.dcI_X2Comp = MyBase.Columns("I_X2Comp")
            Me.dcI_X20Comp = MyBase.Columns("I_X20Comp")
            Me.dcI_X23Comp = MyBase.Columns("I_X23Comp")
            Me.dcI_X4Comp = MyBase.Columns("I_X4Comp")
            ' The Q96 to Q105 lookups and their I_ twins follow, matching the order these columns
            ' are added in InitClass.
            Me.dcImpSostQ96 = MyBase.Columns("ImpSostQ96")
            Me.dcImpSostQ97 = MyBase.Columns("ImpSostQ97")
            Me.dcImpSostQ101_1 = MyBase.Columns("ImpSostQ101_1")
            Me.dcImpSostQ101_2 = MyBase.Columns("ImpSostQ101_2")
            Me.dcImpSostQ105 = MyBase.Columns("ImpSostQ105")
            Me.dcSalSostT39 = MyBase.Columns("SalSostT39")
            Me.dcSalSostT105T106_II = MyBase.Columns("SalSostT105T106_II")
            Me.dcSalSostT107T108 = MyBase.Columns("SalSostT107T108")
            Me.dcSostM_SezVII_I = MyBase.Columns("SostM_SezVII_I")
            Me.dcI_ImpSostQ96 = MyBase.Columns("I_ImpSostQ96")
            Me.dcI_ImpSostQ97 = MyBase.Columns("I_ImpSostQ97")
            Me.dcI_ImpSostQ101_1 = MyBase.Columns("I_ImpSostQ101_1")
            Me.dcI_ImpSostQ101_2 = MyBase.Columns("I_ImpSostQ101_2")
            Me.dcI_ImpSostQ105 = MyBase.Columns("I_ImpSostQ105")
            Me.dcI_SalSostT39 = MyBase.Columns("I_SalSostT39")
            Me.dcI_SalSostT105T106_II = MyBase.Columns("I_SalSostT105T106_II")
            Me.dcI_SalSostT107T108 = MyBase.Columns("I_SalSostT107T108")
            Me.dcI_SostM_SezVII_I = MyBase.Columns("I_SostM_SezVII_I")
            ' The 23_ spellings are looked up here. Their strings differ from ImpSostQ96 and
            ' ImpSostQ97 only by the infix, so each string has to match InitClass character for
            ' character.
            Me.dcImpSost23_Q96 = MyBase.Columns("ImpSost23_Q96")
            Me.dcImpSost23_Q97 = MyBase.Columns("ImpSost23_Q97")
            Me.dcI_ImpSost23_Q96 = MyBase.Columns("I_ImpSost23_Q96")
            Me.dcI_ImpSost23_Q97 = MyBase.Columns("I_ImpSost23_Q97")
            ' The Sup3_2 pairs are bound last among the amounts.
            Me.dcImpSostQ92Sup3_2 = MyBase.Columns("ImpSostQ92Sup3_2")
            Me.dcImpSostQ93Sup3_2 = MyBase.Columns("ImpSostQ93Sup3_2")
            Me.dcI_ImpSostQ92Sup3_2 = MyBase.Columns("I_ImpSostQ92Sup3_2")
            Me.dcI_ImpSostQ93Sup3_2 = MyBase.Columns("I_ImpSostQ93Sup3_2")
            ' The Sys_ lookups bind the key part Sys_NumArc as well. FindByKey goes through
            ' Rows.Find and does not use this field, but the Sys_NumArc row property and
            ' Sys_NumArcColumn do.
            Me.dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
            Me.dcSys_NumDic = MyBase.Columns("Sys_NumDic")
        End Sub

    End Class

End Class

Partial Public Class ds750_035
    Inherits DataSetBase

    Partial Public Class _750_035DataTable
        Inherits DataTableBase
        Implements IEnumerable

		Private Sub InitClass()
			
			' Each column is built the same way: construct it with name, type, no expression and
			' MappingType.Element, set any limit, then add it. The name written here is the one
			' that InitVars must find later.
			dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' MaxLength 1 makes the table reject a longer string on assignment. Writing "AB" to
            ' FLAG throws ArgumentException rather than being cut to one character.
            dcFLAG.MaxLength = 1
            MyBase.Columns.Add(dcFLAG)
			
			dcDatVar = New DataColumn("DatVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' DatVar allows up to 6 characters. A 7-character value is refused outright and not
            ' shortened.
            dcDatVar.MaxLength = 6
            MyBase.Columns.Add(dcDatVar)
			
			dcOraVar = New DataColumn("OraVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' OraVar allows up to 4 characters, so "12345" is rejected by the column while "1234"
            ' is stored as given.
            dcOraVar.MaxLength = 4
            MyBase.Columns.Add(dcOraVar)
			
			dcFlagEdit = New DataColumn("FlagEdit", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' FlagEdit has the same one-character limit as FLAG, but it is a separate column, and
            ' writing one leaves the other unchanged.
            dcFlagEdit.MaxLength = 1
            MyBase.Columns.Add(dcFlagEdit)
			
			dcChiavePadre = New DataColumn("ChiavePadre", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiavePadre.MaxLength = 4
            ' The PK extended property is a tag kept on the column object. DataColumn does not act
            ' on it. The key that is actually enforced comes from the UniqueConstraint added at
            ' the end of InitClass.
            dcChiavePadre.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiavePadre)
			
			dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' ChiaveCustom allows at most 3 characters. With ChiavePadre at 4 and Sys_NumArc at 3,
            ' a full key has at most 4, 3 and 3 characters, for example "0001", "001" and "001".
            dcChiaveCustom.MaxLength = 3
            dcChiaveCustom.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiaveCustom)
			
			' DicOrig is another one-character string column with no key tag and no constraint.
			dcDicOrig = New DataColumn("DicOrig", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDicOrig.MaxLength = 1
            MyBase.Columns.Add(dcDicOrig)
			
			' Calc_X is the only Int16 column, matching the Short type of its row property. It has
			' no default, so a new row holds DBNull here until the setter accepts a value.
			dcCalc_X = New DataColumn("Calc_X", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalc_X)
			
			dcDatPre = New DataColumn("DatPre", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' DatPre is the longest string column at 8 characters, compared with 6 for DataVer and
            ' 2 for NumVer.
            dcDatPre.MaxLength = 8
            MyBase.Columns.Add(dcDatPre)
			
			dcDataVer = New DataColumn("DataVer", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDataVer.MaxLength = 6
            MyBase.Columns.Add(dcDataVer)
			
			dcNumVer = New DataColumn("NumVer", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' NumVer allows at most 2 characters, so "100" is rejected by the column even though
            ' it is plain text.
            dcNumVer.MaxLength = 2
            MyBase.Columns.Add(dcNumVer)
			
			' From SalIrap onward the amounts are Decimal columns with no MaxLength, default value
			' or AllowDBNull change. A new row holds DBNull in each of them until a setter writes
			' a value.
			dcSalIrap = New DataColumn("SalIrap", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSalIrap)
			
			dcAcc1Irap = New DataColumn("Acc1Irap", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAcc1Irap)
			
			dcAcc2Irap = New DataColumn("Acc2Irap", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAcc2Irap)
			
			dcImpSostQ49 = New DataColumn("ImpSostQ49", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpSostQ49)
			
			dcAcc1Etica = New DataColumn("Acc1Etica", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAcc1Etica)
			
			dcDirCamPrinc = New DataColumn("DirCamPrinc", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDirCamPrinc)
			
			dcDirCamUniLoc = New DataColumn("DirCamUniLoc", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDirCamUniLoc)
			
			' DirCamTot is created like its neighbours, with no Expression. The column is
			' therefore not computed from DirCamPrinc and DirCamUniLoc; it holds only what is
			' written to it.
			dcDirCamTot = New DataColumn("DirCamTot", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDirCamTot)
			
			dcIvaStuE = New DataColumn("IvaStuE", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIvaStuE)
			
			dcIvaStuF = New DataColumn("IvaStuF", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIvaStuF)
			
			dcIvaStuG = New DataColumn("IvaStuG", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIvaStuG)
			
			' IvaStu has no Expression either, so the table does not derive it from IvaStuE,
			' IvaStuF and IvaStuG.
			dcIvaStu = New DataColumn("IvaStu", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIvaStu)
			
			dcSalSostQ8 = New DataColumn("SalSostQ8", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSalSostQ8)
			
			dcImpSostQ14 = New DataColumn("ImpSostQ14", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpSostQ14)
			
			dcImpSostQ19 = New DataColumn("ImpSostQ19", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpSostQ19)
			
			dcImpSostQ24 = New DataColumn("ImpSostQ24", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpSostQ24)
			
			dcImpSostQ25c4 = New DataColumn("ImpSostQ25c4", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpSostQ25c4)
			
			dcImpSostQ25c6 = New DataColumn("ImpSostQ25c6", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpSostQ25c6)
			
			dcImpSostQ28 = New DataColumn("ImpSostQ28", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpSostQ28)
			
			dcImpSostQ69_1 = New DataColumn("ImpSostQ69_1", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpSostQ69_1)
			
			' ImpSosNoleggio has no "t" after "Sos", unlike the ImpSost columns around it, and
			' InitVars looks it up with the same spelling.
			dcImpSosNoleggio = New DataColumn("ImpSosNoleggio", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpSosNoleggio)
			
			dcImpSostQ92 = New DataColumn("ImpSostQ92", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpSostQ92)
			
			dcImpSostQ93 = New DataColumn("ImpSostQ93", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpSostQ93)
			
			dcSalSostT10 = New DataColumn("SalSostT10", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSalSostT10)
			
			dcSalSostT29 = New DataColumn("SalSostT29", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSalSostT29)
			
			' SalSostT105T106 is one column. The later SalSostT105T106_II is a second, independent
			' column added further down.
			dcSalSostT105T106 = New DataColumn("SalSostT105T106", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSalSostT105T106)
			
			dcSalSostM17 = New DataColumn("SalSostM17", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSalSostM17)
			
			dcSalSostM18 = New DataColumn("SalSostM18", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSalSostM18)
			
			dcSostM_SezVII = New DataColumn("SostM_SezVII", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSostM_SezVII)
			
			' TotSaldo is a stored Decimal with no Expression, so the table does not compute it
			' from the saldo columns before it.
			dcTotSaldo = New DataColumn("TotSaldo", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotSaldo)
			
			dcAcc2Etica = New DataColumn("Acc2Etica", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAcc2Etica)
			
			dcAcc2IVAFE = New DataColumn("Acc2IVAFE", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAcc2IVAFE)
			
			dcAcc2IVIE = New DataColumn("Acc2IVIE", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAcc2IVIE)
			
			' Tot2Acc is likewise stored rather than computed.
			dcTot2Acc = New DataColumn("Tot2Acc", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTot2Acc)
			
			dcDirCamVersSede = New DataColumn("DirCamVersSede", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDirCamVersSede)
			
			' From here the I_ columns hold the imported counterpart of each amount above, in the
			' same order. Adding a column to one block without bridator twin in the other breaks that
			' pairing.
			dcI_SalIrap = New DataColumn("I_SalIrap", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_SalIrap)
			
			dcI_Acc1Irap = New DataColumn("I_Acc1Irap", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_Acc1Irap)
			
			dcI_Acc2Irap = New DataColumn("I_Acc2Irap", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_Acc2Irap)
			
			dcI_ImpSostQ49 = New DataColumn("I_ImpSostQ49", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_ImpSostQ49)
			
			dcI_Acc1Etica = New DataColumn("I_Acc1Etica", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_Acc1Etica)
			
			dcI_DirCamPrinc = New DataColumn("I_DirCamPrinc", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_DirCamPrinc)
			
			dcI_DirCamUniLoc = New DataColumn("I_DirCamUniLoc", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_DirCamUniLoc)
			
			dcI_DirCamTot = New DataColumn("I_DirCamTot", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_DirCamTot)
			
			dcI_IvaStuE = New DataColumn("I_IvaStuE", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_IvaStuE)
			
			dcI_IvaStuF = New DataColumn("I_IvaStuF", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_IvaStuF)
			
			dcI_IvaStuG = New DataColumn("I_IvaStuG", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_IvaStuG)
			
			dcI_IvaStu = New DataColumn("I_IvaStu", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_IvaStu)
			
			dcI_SalSostQ8 = New DataColumn("I_SalSostQ8", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_SalSostQ8)
			
			dcI_ImpSostQ14 = New DataColumn("I_ImpSostQ14", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_ImpSostQ14)
			
			dcI_ImpSostQ19 = New DataColumn("I_ImpSostQ19", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_ImpSostQ19)
			
			dcI_ImpSostQ24 = New DataColumn("I_ImpSostQ24", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_ImpSostQ24)
			
			dcI_ImpSostQ25c4 = New DataColumn("I_ImpSostQ25c4", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_ImpSostQ25c4)
			
			dcI_ImpSostQ25c6 = New DataColumn("I_ImpSostQ25c6", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_ImpSostQ25c6)
			
			dcI_ImpSostQ28 = New DataColumn("I_ImpSostQ28", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_ImpSostQ28)
			
			dcI_ImpSostQ69_1 = New DataColumn("I_ImpSostQ69_1", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_ImpSostQ69_1)
			
			dcI_ImpSosNoleggio = New DataColumn("I_ImpSosNoleggio", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_ImpSosNoleggio)
			
			dcI_ImpSostQ92 = New DataColumn("I_ImpSostQ92", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_ImpSostQ92)
			
			dcI_ImpSostQ93 = New DataColumn("I_ImpSostQ93", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_ImpSostQ93)
			
			dcI_SalSostT10 = New DataColumn("I_SalSostT10", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_SalSostT10)
			
			dcI_SalSostT29 = New DataColumn("I_SalSostT29", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_SalSostT29)
			
			dcI_SalSostT105T106 = New DataColumn("I_SalSostT105T106", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_SalSostT105T106)
			
			dcI_SalSostM17 = New DataColumn("I_SalSostM17", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_SalSostM17)
			
			dcI_SalSostM18 = New DataColumn("I_SalSostM18", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_SalSostM18)
			
			dcI_SostM_SezVII = New DataColumn("I_SostM_SezVII", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_SostM_SezVII)
			
			' I_EccVers09, I_EccVersVS, I_EccVersTS and I_EccVers50 appear only in I_ form; no
			' column without the prefix shares their names in this table.
			dcI_EccVers09 = New DataColumn("I_EccVers09", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_EccVers09)
			
			dcI_EccVersVS = New DataColumn("I_EccVersVS", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_EccVersVS)
			
			dcI_EccVersTS = New DataColumn("I_EccVersTS", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_EccVersTS)
			
			dcI_EccVers50 = New DataColumn("I_EccVers50", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_EccVers50)
			
			dcI_TotSaldo = New DataColumn("I_TotSaldo", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_TotSaldo)
			
			dcI_Acc2Etica = New DataColumn("I_Acc2Etica", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_Acc2Etica)
			
			dcI_Acc2IVAFE = New DataColumn("I_Acc2IVAFE", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_Acc2IVAFE)
			
			dcI_Acc2IVIE = New DataColumn("I_Acc2IVIE", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_Acc2IVIE)
			
			dcI_Tot2Acc = New DataColumn("I_Tot2Acc", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_Tot2Acc)
			
			dcI_DirCamVersSede = New DataColumn("I_DirCamVersSede", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_DirCamVersSede)
			
			' The _Comp columns start here, Decimal like the amounts before them, with Ecc_Comp as
			' the Int64 exception further down.
			dcIrap_Comp = New DataColumn("Irap_Comp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIrap_Comp)
			
			dcT_Comp = New DataColumn("T_Comp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcT_Comp)
			
			dcTSez7_Comp = New DataColumn("TSez7_Comp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTSez7_Comp)
			
			dcMSez7_Comp = New DataColumn("MSez7_Comp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcMSez7_Comp)
			
			dcQSez3_Comp = New DataColumn("QSez3_Comp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcQSez3_Comp)
			
			dcQSez4_Comp = New DataColumn("QSez4_Comp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcQSez4_Comp)
			
			dcQSez6A_Comp = New DataColumn("QSez6A_Comp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcQSez6A_Comp)
			
			dcQSez6BQ25c4_Comp = New DataColumn("QSez6BQ25c4_Comp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcQSez6BQ25c4_Comp)
			
			dcQSez6BQ25c6_Comp = New DataColumn("QSez6BQ25c6_Comp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcQSez6BQ25c6_Comp)
			
			dcQSez6BQ28_Comp = New DataColumn("QSez6BQ28_Comp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcQSez6BQ28_Comp)
			
			dcEtica_Comp = New DataColumn("Etica_Comp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcEtica_Comp)
			
			dcQSez20_Comp = New DataColumn("QSez20_Comp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcQSez20_Comp)
			
			' QSez23AB and QSez23C carry no _Comp suffix but sit in the _Comp group. Their I_
			' twins keep the same spelling.
			dcQSez23AB = New DataColumn("QSez23AB", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcQSez23AB)
			
			dcQSez23C = New DataColumn("QSez23C", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcQSez23C)
			
			' Ecc_Comp is Int64 rather than Decimal, so a value with a fractional part cannot be
			' stored in it.
			dcEcc_Comp = New DataColumn("Ecc_Comp", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcEcc_Comp)
			
			dcI_Irap_Comp = New DataColumn("I_Irap_Comp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_Irap_Comp)
			
			dcI_T_Comp = New DataColumn("I_T_Comp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_T_Comp)
			
			dcI_TSez7_Comp = New DataColumn("I_TSez7_Comp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_TSez7_Comp)
			
			dcI_MSez7_Comp = New DataColumn("I_MSez7_Comp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_MSez7_Comp)
			
			dcI_QSez3_Comp = New DataColumn("I_QSez3_Comp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_QSez3_Comp)
			
			dcI_QSez4_Comp = New DataColumn("I_QSez4_Comp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_QSez4_Comp)
			
			dcI_QSez6A_Comp = New DataColumn("I_QSez6A_Comp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_QSez6A_Comp)
			
			dcI_QSez6BQ25c4_Comp = New DataColumn("I_QSez6BQ25c4_Comp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_QSez6BQ25c4_Comp)
			
			dcI_QSez6BQ25c6_Comp = New DataColumn("I_QSez6BQ25c6_Comp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_QSez6BQ25c6_Comp)
			
			dcI_QSez6BQ28_Comp = New DataColumn("I_QSez6BQ28_Comp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_QSez6BQ28_Comp)
			
			dcI_Etica_Comp = New DataColumn("I_Etica_Comp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_Etica_Comp)
			
			dcI_QSez20_Comp = New DataColumn("I_QSez20_Comp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_QSez20_Comp)
			
			dcI_QSez23AB = New DataColumn("I_QSez23AB", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_QSez23AB)
			
			dcI_QSez23C = New DataColumn("I_QSez23C", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_QSez23C)
			
			' I_Ecc_Comp repeats the Int64 type of Ecc_Comp, which keeps the pair consistent in
			' type.
			dcI_Ecc_Comp = New DataColumn("I_Ecc_Comp", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_Ecc_Comp)
			
			' This group was added after the _Comp block. Position in the table does not link
			' these columns to Acc2IVAFE or Acc2IVIE.
			dcSalIVAFE = New DataColumn("SalIVAFE", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSalIVAFE)
			
			dcAcc1IVAFE = New DataColumn("Acc1IVAFE", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAcc1IVAFE)
			
			dcSalIVIE = New DataColumn("SalIVIE", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSalIVIE)
			
			dcAcc1IVIE = New DataColumn("Acc1IVIE", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAcc1IVIE)
			
			' QSez24Q102 and I_QSez24Q102 are created as two ordinary Decimal columns, each
			' writable through the indexer whatever the row class offers.
			dcQSez24Q102 = New DataColumn("QSez24Q102", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcQSez24Q102)
			
			dcIVAFE_Comp = New DataColumn("IVAFE_Comp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIVAFE_Comp)
			
			dcIVIE_Comp = New DataColumn("IVIE_Comp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIVIE_Comp)
			
			dcI_SalIVAFE = New DataColumn("I_SalIVAFE", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_SalIVAFE)
			
			dcI_Acc1IVAFE = New DataColumn("I_Acc1IVAFE", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_Acc1IVAFE)
			
			dcI_SalIVIE = New DataColumn("I_SalIVIE", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_SalIVIE)
			
			dcI_Acc1IVIE = New DataColumn("I_Acc1IVIE", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_Acc1IVIE)
			
			dcI_QSez24Q102 = New DataColumn("I_QSez24Q102", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_QSez24Q102)
			
			dcI_IVAFE_Comp = New DataColumn("I_IVAFE_Comp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_IVAFE_Comp)
			
			dcI_IVIE_Comp = New DataColumn("I_IVIE_Comp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_IVIE_Comp)
			
			' X2Comp, X4Comp, X20Comp and X23Comp are Int64 counters. A Decimal or fractional
			' value cannot be stored in them, and large whole numbers up to Long range fit.
			dcX2Comp = New DataColumn("X2Comp", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcX2Comp)
			
			dcX4Comp = New DataColumn("X4Comp", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcX4Comp)
			
			dcX20Comp = New DataColumn("X20Comp", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcX20Comp)
			
			dcX23Comp = New DataColumn("X23Comp", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcX23Comp)
			
			' The I_X columns are added in the order 2, 20, 23, 4, which differs from the
			' unprefixed order 2, 4, 20, 23. Nothing here reads columns by ordinal, so the
			' difference has no effect.
			dcI_X2Comp = New DataColumn("I_X2Comp", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_X2Comp)
			
			dcI_X20Comp = New DataColumn("I_X20Comp", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_X20Comp)
			
			dcI_X23Comp = New DataColumn("I_X23Comp", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_X23Comp)
			
			dcI_X4Comp = New DataColumn("I_X4Comp", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_X4Comp)
			
			' ImpSostQ96 and ImpSostQ97 are plain Q-numbered amounts, kept apart from the
			' ImpSost23_ pair added later.
			dcImpSostQ96 = New DataColumn("ImpSostQ96", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpSostQ96)
			
			dcImpSostQ97 = New DataColumn("ImpSostQ97", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpSostQ97)
			
			' Q101 is split into two columns, _1 and _2. The table holds no column with their
			' total.
			dcImpSostQ101_1 = New DataColumn("ImpSostQ101_1", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpSostQ101_1)
			
			dcImpSostQ101_2 = New DataColumn("ImpSostQ101_2", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpSostQ101_2)
			
			dcImpSostQ105 = New DataColumn("ImpSostQ105", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpSostQ105)
			
			' SalSostT105T106_II is a separate column from SalSostT105T106. The two names differ
			' only by the suffix, so each one is set and read on bridator own.
			dcSalSostT39 = New DataColumn("SalSostT39", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSalSostT39)
			
			dcSalSostT105T106_II = New DataColumn("SalSostT105T106_II", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSalSostT105T106_II)
			
			dcSalSostT107T108 = New DataColumn("SalSostT107T108", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSalSostT107T108)
			
			' SostM_SezVII_I is distinct from SostM_SezVII, and bridator imported twin is
			' I_SostM_SezVII_I.
			dcSostM_SezVII_I = New DataColumn("SostM_SezVII_I", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSostM_SezVII_I)
			
			dcI_ImpSostQ96 = New DataColumn("I_ImpSostQ96", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_ImpSostQ96)
			
			dcI_ImpSostQ97 = New DataColumn("I_ImpSostQ97", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_ImpSostQ97)
			
			dcI_ImpSostQ101_1 = New DataColumn("I_ImpSostQ101_1", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_ImpSostQ101_1)
			
			dcI_ImpSostQ101_2 = New DataColumn("I_ImpSostQ101_2", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_ImpSostQ101_2)
			
			dcI_ImpSostQ105 = New DataColumn("I_ImpSostQ105", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_ImpSostQ105)
			
			dcI_SalSostT39 = New DataColumn("I_SalSostT39", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_SalSostT39)
			
			dcI_SalSostT105T106_II = New DataColumn("I_SalSostT105T106_II", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_SalSostT105T106_II)
			
			dcI_SalSostT107T108 = New DataColumn("I_SalSostT107T108", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_SalSostT107T108)
			
			dcI_SostM_SezVII_I = New DataColumn("I_SostM_SezVII_I", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_SostM_SezVII_I)
			
			' ImpSost23_Q96 and ImpSost23_Q97 are separate from ImpSostQ96 and ImpSostQ97. Each
			' pair has bridator own I_ twin.
			dcImpSost23_Q96 = New DataColumn("ImpSost23_Q96", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpSost23_Q96)
			
			dcImpSost23_Q97 = New DataColumn("ImpSost23_Q97", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpSost23_Q97)
			
			dcI_ImpSost23_Q96 = New DataColumn("I_ImpSost23_Q96", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_ImpSost23_Q96)
			
			dcI_ImpSost23_Q97 = New DataColumn("I_ImpSost23_Q97", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_ImpSost23_Q97)
			
			' The Sup3_2 columns are the last amounts. They are Decimal with no limits, like the
			' rest.
			dcImpSostQ92Sup3_2 = New DataColumn("ImpSostQ92Sup3_2", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpSostQ92Sup3_2)
			
			dcImpSostQ93Sup3_2 = New DataColumn("ImpSostQ93Sup3_2", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpSostQ93Sup3_2)
			
			dcI_ImpSostQ92Sup3_2 = New DataColumn("I_ImpSostQ92Sup3_2", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_ImpSostQ92Sup3_2)
			
			dcI_ImpSostQ93Sup3_2 = New DataColumn("I_ImpSostQ93Sup3_2", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcI_ImpSostQ93Sup3_2)
			
			' Sys_NumArc is the third key column and allows at most 3 characters. The primary key
			' set below also makes it non-nullable.
			dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSys_NumArc.MaxLength = 3
            MyBase.Columns.Add(dcSys_NumArc)
			
			dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            ' AutoIncrement with seed 1 and step 1 gives the rows that NewRow creates on a new
            ' table the values 1, 2, 3 in turn. A row created and then discarded still uses up its
            ' number, so the stored values can have gaps. AllowDBNull False is met because each
            ' new row already carries a number.
            dcSys_Identity.AllowDBNull = False : dcSys_Identity.AutoIncrement = True : dcSys_Identity.AutoIncrementSeed = 1 : dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(dcSys_Identity)
			
			dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            ' Sys_NumDic has no default and no auto-increment, so a caller has to set it before
            ' Add_750_035Row. Otherwise the add fails with NoNullAllowedException.
            dcSys_NumDic.AllowDBNull = False
            MyBase.Columns.Add(dcSys_NumDic)
			' The constraint is added last because its columns must already belong to this table.
			' With isPrimaryKey True it becomes the PrimaryKey that Rows.Find in FindByKey needs.
			' The three columns also become non-nullable, so a row added without ChiavePadre,
			' ChiaveCustom or Sys_NumArc is rejected.
			MyBase.Constraints.Add(New UniqueConstraint("Uqc750_035", New DataColumn() {dcChiavePadre, dcChiaveCustom, dcSys_NumArc}, True))
		End Sub


        End Class

    End Class

Partial Public Class ds750_035
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase


    Partial Public Class _750_035DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase

        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Typed table for section 750_035. Each column property only hands out the column field of
        ''' this instance and holds no logic of bridator own. The typed row properties and FindByKey
        ''' reach their columns through these properties. A column renamed or dropped here has to be
        ''' changed in the matching row property as well, or that property fails on first access
        ''' rather than at build time.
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
        ''' ChiavePadreColumn, ChiaveCustomColumn and Sys_NumArcColumn return the three key columns.
        ''' FindByKey expects its arguments in that same order.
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
        Public ReadOnly Property DicOrigColumn() As DataColumn
            Get
                Return dcDicOrig
            End Get
        End Property
        ''' <summary>
        ''' Returns the Int16 column. Reading or writing it through the indexer, as in
        ''' row(table.Calc_XColumn), goes around the 0 and 1 check in the typed Calc_X setter.
        ''' </summary>
        Public ReadOnly Property Calc_XColumn() As DataColumn
            Get
                Return dcCalc_X
            End Get
        End Property
        Public ReadOnly Property DatPreColumn() As DataColumn
            Get
                Return dcDatPre
            End Get
        End Property
        Public ReadOnly Property DataVerColumn() As DataColumn
            Get
                Return dcDataVer
            End Get
        End Property
        Public ReadOnly Property NumVerColumn() As DataColumn
            Get
                Return dcNumVer
            End Get
        End Property
        ''' <summary>
        ''' From here each getter returns a Decimal column object, not a value. A value is read
        ''' through a row, with row(table.SalIrapColumn) or the typed row property.
        ''' </summary>
        Public ReadOnly Property SalIrapColumn() As DataColumn
            Get
                Return dcSalIrap
            End Get
        End Property
        Public ReadOnly Property Acc1IrapColumn() As DataColumn
            Get
                Return dcAcc1Irap
            End Get
        End Property
        Public ReadOnly Property Acc2IrapColumn() As DataColumn
            Get
                Return dcAcc2Irap
            End Get
        End Property
        Public ReadOnly Property ImpSostQ49Column() As DataColumn
            Get
                Return dcImpSostQ49
            End Get
        End Property
        Public ReadOnly Property Acc1EticaColumn() As DataColumn
            Get
                Return dcAcc1Etica
            End Get
        End Property
        Public ReadOnly Property DirCamPrincColumn() As DataColumn
            Get
                Return dcDirCamPrinc
            End Get
        End Property
        Public ReadOnly Property DirCamUniLocColumn() As DataColumn
            Get
                Return dcDirCamUniLoc
            End Get
        End Property
        Public ReadOnly Property DirCamTotColumn() As DataColumn
            Get
                Return dcDirCamTot
            End Get
        End Property
        Public ReadOnly Property IvaStuEColumn() As DataColumn
            Get
                Return dcIvaStuE
            End Get
        End Property
        Public ReadOnly Property IvaStuFColumn() As DataColumn
            Get
                Return dcIvaStuF
            End Get
        End Property
        Public ReadOnly Property IvaStuGColumn() As DataColumn
            Get
                Return dcIvaStuG
            End Get
        End Property
        Public ReadOnly Property IvaStuColumn() As DataColumn
            Get
                Return dcIvaStu
            End Get
        End Property
        Public ReadOnly Property SalSostQ8Column() As DataColumn
            Get
                Return dcSalSostQ8
            End Get
        End Property
        Public ReadOnly Property ImpSostQ14Column() As DataColumn
            Get
                Return dcImpSostQ14
            End Get
        End Property
        Public ReadOnly Property ImpSostQ19Column() As DataColumn
            Get
                Return dcImpSostQ19
            End Get
        End Property
        Public ReadOnly Property ImpSostQ24Column() As DataColumn
            Get
                Return dcImpSostQ24
            End Get
        End Property
        Public ReadOnly Property ImpSostQ25c4Column() As DataColumn
            Get
                Return dcImpSostQ25c4
            End Get
        End Property
        Public ReadOnly Property ImpSostQ25c6Column() As DataColumn
            Get
                Return dcImpSostQ25c6
            End Get
        End Property
        Public ReadOnly Property ImpSostQ28Column() As DataColumn
            Get
                Return dcImpSostQ28
            End Get
        End Property
        Public ReadOnly Property ImpSostQ69_1Column() As DataColumn
            Get
                Return dcImpSostQ69_1
            End Get
        End Property
        Public ReadOnly Property ImpSosNoleggioColumn() As DataColumn
            Get
                Return dcImpSosNoleggio
            End Get
        End Property
        Public ReadOnly Property ImpSostQ92Column() As DataColumn
            Get
                Return dcImpSostQ92
            End Get
        End Property
        Public ReadOnly Property ImpSostQ93Column() As DataColumn
            Get
                Return dcImpSostQ93
            End Get
        End Property
        Public ReadOnly Property SalSostT10Column() As DataColumn
            Get
                Return dcSalSostT10
            End Get
        End Property
        Public ReadOnly Property SalSostT29Column() As DataColumn
            Get
                Return dcSalSostT29
            End Get
        End Property
        Public ReadOnly Property SalSostT105T106Column() As DataColumn
            Get
                Return dcSalSostT105T106
            End Get
        End Property
        Public ReadOnly Property SalSostM17Column() As DataColumn
            Get
                Return dcSalSostM17
            End Get
        End Property
        Public ReadOnly Property SalSostM18Column() As DataColumn
            Get
                Return dcSalSostM18
            End Get
        End Property
        Public ReadOnly Property SostM_SezVIIColumn() As DataColumn
            Get
                Return dcSostM_SezVII
            End Get
        End Property
        Public ReadOnly Property TotSaldoColumn() As DataColumn
            Get
                Return dcTotSaldo
            End Get
        End Property
        Public ReadOnly Property Acc2EticaColumn() As DataColumn
            Get
                Return dcAcc2Etica
            End Get
        End Property
        Public ReadOnly Property Acc2IVAFEColumn() As DataColumn
            Get
                Return dcAcc2IVAFE
            End Get
        End Property
        Public ReadOnly Property Acc2IVIEColumn() As DataColumn
            Get
                Return dcAcc2IVIE
            End Get
        End Property
        Public ReadOnly Property Tot2AccColumn() As DataColumn
            Get
                Return dcTot2Acc
            End Get
        End Property
        Public ReadOnly Property DirCamVersSedeColumn() As DataColumn
            Get
                Return dcDirCamVersSede
            End Get
        End Property
        ''' <summary>
        ''' The I_ column getters mirror the block above. Each returns the field bound for its own
        ''' I_ name.
        ''' </summary>
        Public ReadOnly Property I_SalIrapColumn() As DataColumn
            Get
                Return dcI_SalIrap
            End Get
        End Property
        Public ReadOnly Property I_Acc1IrapColumn() As DataColumn
            Get
                Return dcI_Acc1Irap
            End Get
        End Property
        Public ReadOnly Property I_Acc2IrapColumn() As DataColumn
            Get
                Return dcI_Acc2Irap
            End Get
        End Property
        Public ReadOnly Property I_ImpSostQ49Column() As DataColumn
            Get
                Return dcI_ImpSostQ49
            End Get
        End Property
        Public ReadOnly Property I_Acc1EticaColumn() As DataColumn
            Get
                Return dcI_Acc1Etica
            End Get
        End Property
        Public ReadOnly Property I_DirCamPrincColumn() As DataColumn
            Get
                Return dcI_DirCamPrinc
            End Get
        End Property
        Public ReadOnly Property I_DirCamUniLocColumn() As DataColumn
            Get
                Return dcI_DirCamUniLoc
            End Get
        End Property
        Public ReadOnly Property I_DirCamTotColumn() As DataColumn
            Get
                Return dcI_DirCamTot
            End Get
        End Property
        Public ReadOnly Property I_IvaStuEColumn() As DataColumn
            Get
                Return dcI_IvaStuE
            End Get
        End Property
        Public ReadOnly Property I_IvaStuFColumn() As DataColumn
            Get
                Return dcI_IvaStuF
            End Get
        End Property
        Public ReadOnly Property I_IvaStuGColumn() As DataColumn
            Get
                Return dcI_IvaStuG
            End Get
        End Property
        Public ReadOnly Property I_IvaStuColumn() As DataColumn
            Get
                Return dcI_IvaStu
            End Get
        End Property
        Public ReadOnly Property I_SalSostQ8Column() As DataColumn
            Get
                Return dcI_SalSostQ8
            End Get
        End Property
        Public ReadOnly Property I_ImpSostQ14Column() As DataColumn
            Get
                Return dcI_ImpSostQ14
            End Get
        End Property
        Public ReadOnly Property I_ImpSostQ19Column() As DataColumn
            Get
                Return dcI_ImpSostQ19
            End Get
        End Property
        Public ReadOnly Property I_ImpSostQ24Column() As DataColumn
            Get
                Return dcI_ImpSostQ24
            End Get
        End Property
        Public ReadOnly Property I_ImpSostQ25c4Column() As DataColumn
            Get
                Return dcI_ImpSostQ25c4
            End Get
        End Property
        Public ReadOnly Property I_ImpSostQ25c6Column() As DataColumn
            Get
                Return dcI_ImpSostQ25c6
            End Get
        End Property
        Public ReadOnly Property I_ImpSostQ28Column() As DataColumn
            Get
                Return dcI_ImpSostQ28
            End Get
        End Property
        Public ReadOnly Property I_ImpSostQ69_1Column() As DataColumn
            Get
                Return dcI_ImpSostQ69_1
            End Get
        End Property
        Public ReadOnly Property I_ImpSosNoleggioColumn() As DataColumn
            Get
                Return dcI_ImpSosNoleggio
            End Get
        End Property
        Public ReadOnly Property I_ImpSostQ92Column() As DataColumn
            Get
                Return dcI_ImpSostQ92
            End Get
        End Property
        Public ReadOnly Property I_ImpSostQ93Column() As DataColumn
            Get
                Return dcI_ImpSostQ93
            End Get
        End Property
        Public ReadOnly Property I_SalSostT10Column() As DataColumn
            Get
                Return dcI_SalSostT10
            End Get
        End Property
        Public ReadOnly Property I_SalSostT29Column() As DataColumn
            Get
                Return dcI_SalSostT29
            End Get
        End Property
        Public ReadOnly Property I_SalSostT105T106Column() As DataColumn
            Get
                Return dcI_SalSostT105T106
            End Get
        End Property
        Public ReadOnly Property I_SalSostM17Column() As DataColumn
            Get
                Return dcI_SalSostM17
            End Get
        End Property
        Public ReadOnly Property I_SalSostM18Column() As DataColumn
            Get
                Return dcI_SalSostM18
            End Get
        End Property
        Public ReadOnly Property I_SostM_SezVIIColumn() As DataColumn
            Get
                Return dcI_SostM_SezVII
            End Get
        End Property
        ''' <summary>
        ''' The I_EccVers getters return columns that exist only in I_ form.
        ''' </summary>
        Public ReadOnly Property I_EccVers09Column() As DataColumn
            Get
                Return dcI_EccVers09
            End Get
        End Property
        Public ReadOnly Property I_EccVersVSColumn() As DataColumn
            Get
                Return dcI_EccVersVS
            End Get
        End Property
        Public ReadOnly Property I_EccVersTSColumn() As DataColumn
            Get
                Return dcI_EccVersTS
            End Get
        End Property
        Public ReadOnly Property I_EccVers50Column() As DataColumn
            Get
                Return dcI_EccVers50
            End Get
        End Property
        Public ReadOnly Property I_TotSaldoColumn() As DataColumn
            Get
                Return dcI_TotSaldo
            End Get
        End Property
        Public ReadOnly Property I_Acc2EticaColumn() As DataColumn
            Get
                Return dcI_Acc2Etica
            End Get
        End Property
        Public ReadOnly Property I_Acc2IVAFEColumn() As DataColumn
            Get
                Return dcI_Acc2IVAFE
            End Get
        End Property
        Public ReadOnly Property I_Acc2IVIEColumn() As DataColumn
            Get
                Return dcI_Acc2IVIE
            End Get
        End Property
        Public ReadOnly Property I_Tot2AccColumn() As DataColumn
            Get
                Return dcI_Tot2Acc
            End Get
        End Property
        Public ReadOnly Property I_DirCamVersSedeColumn() As DataColumn
            Get
                Return dcI_DirCamVersSede
            End Get
        End Property
        ''' <summary>
        ''' The _Comp getters start here.
        ''' </summary>
        Public ReadOnly Property Irap_CompColumn() As DataColumn
            Get
                Return dcIrap_Comp
            End Get
        End Property
        Public ReadOnly Property T_CompColumn() As DataColumn
            Get
                Return dcT_Comp
            End Get
        End Property
        Public ReadOnly Property TSez7_CompColumn() As DataColumn
            Get
                Return dcTSez7_Comp
            End Get
        End Property
        Public ReadOnly Property MSez7_CompColumn() As DataColumn
            Get
                Return dcMSez7_Comp
            End Get
        End Property
        Public ReadOnly Property QSez3_CompColumn() As DataColumn
            Get
                Return dcQSez3_Comp
            End Get
        End Property
        Public ReadOnly Property QSez4_CompColumn() As DataColumn
            Get
                Return dcQSez4_Comp
            End Get
        End Property
        Public ReadOnly Property QSez6A_CompColumn() As DataColumn
            Get
                Return dcQSez6A_Comp
            End Get
        End Property
        Public ReadOnly Property QSez6BQ25c4_CompColumn() As DataColumn
            Get
                Return dcQSez6BQ25c4_Comp
            End Get
        End Property
        Public ReadOnly Property QSez6BQ25c6_CompColumn() As DataColumn
            Get
                Return dcQSez6BQ25c6_Comp
            End Get
        End Property
        Public ReadOnly Property QSez6BQ28_CompColumn() As DataColumn
            Get
                Return dcQSez6BQ28_Comp
            End Get
        End Property
        Public ReadOnly Property Etica_CompColumn() As DataColumn
            Get
                Return dcEtica_Comp
            End Get
        End Property
        Public ReadOnly Property QSez20_CompColumn() As DataColumn
            Get
                Return dcQSez20_Comp
            End Get
        End Property
        Public ReadOnly Property QSez23ABColumn() As DataColumn
            Get
                Return dcQSez23AB
            End Get
        End Property
        Public ReadOnly Property QSez23CColumn() As DataColumn
            Get
                Return dcQSez23C
            End Get
        End Property
        ''' <summary>
        ''' Ecc_CompColumn returns an Int64 column, so code that reads it as Decimal must convert
        ''' the value.
        ''' </summary>
        Public ReadOnly Property Ecc_CompColumn() As DataColumn
            Get
                Return dcEcc_Comp
            End Get
        End Property
        Public ReadOnly Property I_Irap_CompColumn() As DataColumn
            Get
                Return dcI_Irap_Comp
            End Get
        End Property
        Public ReadOnly Property I_T_CompColumn() As DataColumn
            Get
                Return dcI_T_Comp
            End Get
        End Property
        Public ReadOnly Property I_TSez7_CompColumn() As DataColumn
            Get
                Return dcI_TSez7_Comp
            End Get
        End Property
        Public ReadOnly Property I_MSez7_CompColumn() As DataColumn
            Get
                Return dcI_MSez7_Comp
            End Get
        End Property
        Public ReadOnly Property I_QSez3_CompColumn() As DataColumn
            Get
                Return dcI_QSez3_Comp
            End Get
        End Property
        Public ReadOnly Property I_QSez4_CompColumn() As DataColumn
            Get
                Return dcI_QSez4_Comp
            End Get
        End Property
        Public ReadOnly Property I_QSez6A_CompColumn() As DataColumn
            Get
                Return dcI_QSez6A_Comp
            End Get
        End Property
        Public ReadOnly Property I_QSez6BQ25c4_CompColumn() As DataColumn
            Get
                Return dcI_QSez6BQ25c4_Comp
            End Get
        End Property
        Public ReadOnly Property I_QSez6BQ25c6_CompColumn() As DataColumn
            Get
                Return dcI_QSez6BQ25c6_Comp
            End Get
        End Property
        Public ReadOnly Property I_QSez6BQ28_CompColumn() As DataColumn
            Get
                Return dcI_QSez6BQ28_Comp
            End Get
        End Property
        Public ReadOnly Property I_Etica_CompColumn() As DataColumn
            Get
                Return dcI_Etica_Comp
            End Get
        End Property
        Public ReadOnly Property I_QSez20_CompColumn() As DataColumn
            Get
                Return dcI_QSez20_Comp
            End Get
        End Property
        Public ReadOnly Property I_QSez23ABColumn() As DataColumn
            Get
                Return dcI_QSez23AB
            End Get
        End Property
        Public ReadOnly Property I_QSez23CColumn() As DataColumn
            Get
                Return dcI_QSez23C
            End Get
        End Property
        Public ReadOnly Property I_Ecc_CompColumn() As DataColumn
            Get
                Return dcI_Ecc_Comp
            End Get
        End Property
        Public ReadOnly Property SalIVAFEColumn() As DataColumn
            Get
                Return dcSalIVAFE
            End Get
        End Property
        Public ReadOnly Property Acc1IVAFEColumn() As DataColumn
            Get
                Return dcAcc1IVAFE
            End Get
        End Property
        Public ReadOnly Property SalIVIEColumn() As DataColumn
            Get
                Return dcSalIVIE
            End Get
        End Property
        Public ReadOnly Property Acc1IVIEColumn() As DataColumn
            Get
                Return dcAcc1IVIE
            End Get
        End Property
        Public ReadOnly Property QSez24Q102Column() As DataColumn
            Get
                Return dcQSez24Q102
            End Get
        End Property
        Public ReadOnly Property IVAFE_CompColumn() As DataColumn
            Get
                Return dcIVAFE_Comp
            End Get
        End Property
        Public ReadOnly Property IVIE_CompColumn() As DataColumn
            Get
                Return dcIVIE_Comp
            End Get
        End Property
        Public ReadOnly Property I_SalIVAFEColumn() As DataColumn
            Get
                Return dcI_SalIVAFE
            End Get
        End Property
        Public ReadOnly Property I_Acc1IVAFEColumn() As DataColumn
            Get
                Return dcI_Acc1IVAFE
            End Get
        End Property
        Public ReadOnly Property I_SalIVIEColumn() As DataColumn
            Get
                Return dcI_SalIVIE
            End Get
        End Property
        Public ReadOnly Property I_Acc1IVIEColumn() As DataColumn
            Get
                Return dcI_Acc1IVIE
            End Get
        End Property
        Public ReadOnly Property I_QSez24Q102Column() As DataColumn
            Get
                Return dcI_QSez24Q102
            End Get
        End Property
        Public ReadOnly Property I_IVAFE_CompColumn() As DataColumn
            Get
                Return dcI_IVAFE_Comp
            End Get
        End Property
        Public ReadOnly Property I_IVIE_CompColumn() As DataColumn
            Get
                Return dcI_IVIE_Comp
            End Get
        End Property
        ''' <summary>
        ''' The X getters return Int64 columns, read in the row class through GetFieldlong.
        ''' </summary>
        Public ReadOnly Property X2CompColumn() As DataColumn
            Get
                Return dcX2Comp
            End Get
        End Property
        Public ReadOnly Property X4CompColumn() As DataColumn
            Get
                Return dcX4Comp
            End Get
        End Property
        Public ReadOnly Property X20CompColumn() As DataColumn
            Get
                Return dcX20Comp
            End Get
        End Property
        Public ReadOnly Property X23CompColumn() As DataColumn
            Get
                Return dcX23Comp
            End Get
        End Property
        Public ReadOnly Property I_X2CompColumn() As DataColumn
            Get
                Return dcI_X2Comp
            End Get
        End Property
        Public ReadOnly Property I_X20CompColumn() As DataColumn
            Get
                Return dcI_X20Comp
            End Get
        End Property
        Public ReadOnly Property I_X23CompColumn() As DataColumn
            Get
                Return dcI_X23Comp
            End Get
        End Property
        Public ReadOnly Property I_X4CompColumn() As DataColumn
            Get
                Return dcI_X4Comp
            End Get
        End Property
        Public ReadOnly Property ImpSostQ96Column() As DataColumn
            Get
                Return dcImpSostQ96
            End Get
        End Property
        Public ReadOnly Property ImpSostQ97Column() As DataColumn
            Get
                Return dcImpSostQ97
            End Get
        End Property
        Public ReadOnly Property ImpSostQ101_1Column() As DataColumn
            Get
                Return dcImpSostQ101_1
            End Get
        End Property
        Public ReadOnly Property ImpSostQ101_2Column() As DataColumn
            Get
                Return dcImpSostQ101_2
            End Get
        End Property
        Public ReadOnly Property ImpSostQ105Column() As DataColumn
            Get
                Return dcImpSostQ105
            End Get
        End Property
        Public ReadOnly Property SalSostT39Column() As DataColumn
            Get
                Return dcSalSostT39
            End Get
        End Property
        Public ReadOnly Property SalSostT105T106_IIColumn() As DataColumn
            Get
                Return dcSalSostT105T106_II
            End Get
        End Property
        Public ReadOnly Property SalSostT107T108Column() As DataColumn
            Get
                Return dcSalSostT107T108
            End Get
        End Property
        Public ReadOnly Property SostM_SezVII_IColumn() As DataColumn
            Get
                Return dcSostM_SezVII_I
            End Get
        End Property
        Public ReadOnly Property I_ImpSostQ96Column() As DataColumn
            Get
                Return dcI_ImpSostQ96
            End Get
        End Property
        Public ReadOnly Property I_ImpSostQ97Column() As DataColumn
            Get
                Return dcI_ImpSostQ97
            End Get
        End Property
        Public ReadOnly Property I_ImpSostQ101_1Column() As DataColumn
            Get
                Return dcI_ImpSostQ101_1
            End Get
        End Property
        Public ReadOnly Property I_ImpSostQ101_2Column() As DataColumn
            Get
                Return dcI_ImpSostQ101_2
            End Get
        End Property
        Public ReadOnly Property I_ImpSostQ105Column() As DataColumn
            Get
                Return dcI_ImpSostQ105
            End Get
        End Property
        Public ReadOnly Property I_SalSostT39Column() As DataColumn
            Get
                Return dcI_SalSostT39
            End Get
        End Property
        Public ReadOnly Property I_SalSostT105T106_IIColumn() As DataColumn
            Get
                Return dcI_SalSostT105T106_II
            End Get
        End Property
        Public ReadOnly Property I_SalSostT107T108Column() As DataColumn
            Get
                Return dcI_SalSostT107T108
            End Get
        End Property
        Public ReadOnly Property I_SostM_SezVII_IColumn() As DataColumn
            Get
                Return dcI_SostM_SezVII_I
            End Get
        End Property
        Public ReadOnly Property ImpSost23_Q96Column() As DataColumn
            Get
                Return dcImpSost23_Q96
            End Get
        End Property
        Public ReadOnly Property ImpSost23_Q97Column() As DataColumn
            Get
                Return dcImpSost23_Q97
            End Get
        End Property
        Public ReadOnly Property I_ImpSost23_Q96Column() As DataColumn
            Get
                Return dcI_ImpSost23_Q96
            End Get
        End Property
        Public ReadOnly Property I_ImpSost23_Q97Column() As DataColumn
            Get
                Return dcI_ImpSost23_Q97
            End Get
        End Property
        Public ReadOnly Property ImpSostQ92Sup3_2Column() As DataColumn
            Get
                Return dcImpSostQ92Sup3_2
            End Get
        End Property
        Public ReadOnly Property ImpSostQ93Sup3_2Column() As DataColumn
            Get
                Return dcImpSostQ93Sup3_2
            End Get
        End Property
        Public ReadOnly Property I_ImpSostQ92Sup3_2Column() As DataColumn
            Get
                Return dcI_ImpSostQ92Sup3_2
            End Get
        End Property
        Public ReadOnly Property I_ImpSostQ93Sup3_2Column() As DataColumn
            Get
                Return dcI_ImpSostQ93Sup3_2
            End Get
        End Property

        ''' <summary>
        ''' The Sys_ column getters sit apart from the amounts.
        ''' </summary>
        Public ReadOnly Property Sys_NumArcColumn() As DataColumn
            Get
                Return dcSys_NumArc
            End Get
        End Property
        ''' <summary>
        ''' Returns the auto-increment column. Its values are assigned by the table when rows are
        ''' created, not by this getter.
        ''' </summary>
        Public ReadOnly Property Sys_IdentityColumn() As DataColumn
            Get
                Return dcSys_Identity
            End Get
        End Property
        Public ReadOnly Property Sys_NumDicColumn() As DataColumn
            Get
                Return dcSys_NumDic
            End Get
        End Property


        ''' <summary>
        ''' Counts each entry of Rows, including rows marked Deleted that have not been accepted
        ''' yet. A Detached row from New_750_035Row is not counted until it is added.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As _750_035Row
            Get
                ' Index runs from 0 to Count - 1, and anything outside that makes
                ' DataRowCollection throw IndexOutOfRangeException. The DirectCast holds for rows
                ' the table creates, because NewRowFromBuilder builds them as _750_035Row.
                Return DirectCast(Rows(index), _750_035Row)
            End Get
        End Property
        ''' <summary>
        ''' Returns DataTable by signature, so callers cast to _750_035DataTable before using the
        ''' typed accessors of the copy.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As _750_035DataTable = CType(MyBase.Clone(), _750_035DataTable)
            ' MyBase.Clone creates a new instance of this same table type with the schema but no
            ' rows, which is why the CType succeeds. InitVars then runs on that instance so bridator
            ' column fields are set up for the clone's own columns. Typed row accessors on the
            ' clone read columns through those fields, so this call must follow MyBase.Clone and
            ' come before the clone is used.
            cln.InitVars()
            Return cln
        End Function
        ''' <summary>
        ''' NewRow goes through NewRowFromBuilder, so the CType holds. Sys_Identity already has its
        ''' next number when the row is returned.
        ''' </summary>
        Public Function New_750_035Row() As _750_035Row
            ' The returned row is Detached. Filling bridator fields does not put it in the table; it
            ' only appears in Rows and in Count after Add_750_035Row.
            Return CType(Me.NewRow(), _750_035Row)
        End Function
        Public Sub Remove_750_035Row(ByVal row As _750_035Row)
            ' Rows.Remove takes the row out of the table entirely instead of marking it Deleted.
            ' It disappears from Count, and change tracking keeps no deletion for it.
            Me.Rows.Remove(row)
        End Sub
        Public Sub Add_750_035Row(ByVal row As _750_035Row)
            ' Rows.Add attaches a Detached row in state Added and checks the key and the non-null
            ' columns. A row that already belongs to a table throws ArgumentException, a duplicate
            ' key throws ConstraintException, and a missing Sys_NumDic throws
            ' NoNullAllowedException.
            Me.Rows.Add(row)
        End Sub
        ''' <summary>
        ''' This method implements IEnumerable.GetEnumerator, so For Each over the table, or over it
        ''' held as IEnumerable, ends up here.
        ''' </summary>
        Public Shadows Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            ' For Each over the table walks bridator Rows collection in collection order and yields
            ' each item as Object. Cast to _750_035Row before using typed members, and expect
            ' Deleted rows to be yielded as well.
            Return Me.Rows.GetEnumerator()
        End Function
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            ' DataTable.NewRow calls this to create each row. That is what lets Item, FindByKey
            ' and New_750_035Row cast the rows the table produces without checking.
            Return New _750_035Row(builder)
        End Function
        Protected Overrides Function GetRowType() As Type
            ' DataTable uses the returned type when it builds row arrays, so arrays from methods
            ' such as Select can be cast to _750_035Row().
            Return GetType(_750_035Row)
        End Function
        Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String) As _750_035Row
            ' Rows.Find matches the values against the PrimaryKey columns by position, so they
            ' must come in constraint order: ChiavePadre, then ChiaveCustom, then Sys_NumArc. A
            ' miss returns Nothing and not an exception. Matching follows the table's
            ' CaseSensitive setting, which is False unless changed, so "0a1" finds a stored "0A1".
            Return CType(Me.Rows.Find(New Object() {ChiavePadre, ChiaveCustom, Sys_NumArc}), _750_035Row)
        End Function
    End Class

    ''' <summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class _750_035Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' Rows reach this constructor through NewRowFromBuilder, so Me.Table is a
            ' _750_035DataTable at this point. The reference is cached once here, and every typed
            ' property below reads bridator column through it instead of casting Me.Table on each
            ' access.
            Me.dt750_035 = CType(Me.Table, _750_035DataTable)

        End Sub

        ''' <summary>
        ''' The string accessors hand the current cell value and the column name to GetFieldString
        ''' and SetField. Any write that reaches the column is still held to the MaxLength of 1 set
        ''' in InitClass.
        ''' </summary>
        Public Property FLAG() As String
            Get
                ' Me(column) throws DeletedRowInaccessibleException on a Deleted row, so reading
                ' any typed property of a deleted row fails before GetFieldString runs.
                Return Me.GetFieldString(Me(dt750_035.FLAGColumn), dt750_035.FLAGColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_035.FLAGColumn), Value, dt750_035.FLAGColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Columns are resolved through the table reference cached in the row constructor. A row
        ''' from New_750_035Row that has not been added yet still reaches the right columns.
        ''' </summary>
        Public Property DatVar() As String
            Get
                Return Me.GetFieldString(Me(dt750_035.DatVarColumn), dt750_035.DatVarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_035.DatVarColumn), Value, dt750_035.DatVarColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' OraVar holds up to 4 characters. A longer value is refused by the column and does not
        ''' end up stored here.
        ''' </summary>
        Public Property OraVar() As String
            Get
                Return Me.GetFieldString(Me(dt750_035.OraVarColumn), dt750_035.OraVarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_035.OraVarColumn), Value, dt750_035.OraVarColumn.ColumnName)
            End Set
        End Property
        Public Property FlagEdit() As String
            Get
                Return Me.GetFieldString(Me(dt750_035.FlagEditColumn), dt750_035.FlagEditColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_035.FlagEditColumn), Value, dt750_035.FlagEditColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Setting ChiavePadre on a row already in the table changes its key. If that makes the
        ''' triple equal to another row's while constraints are enforced, ConstraintException is
        ''' raised.
        ''' </summary>
        Public Property ChiavePadre() As String
            Get
                Return Me.GetFieldString(Me(dt750_035.ChiavePadreColumn), dt750_035.ChiavePadreColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_035.ChiavePadreColumn), Value, dt750_035.ChiavePadreColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This is the second key part, at most 3 characters. As a primary key column it cannot
        ''' hold DBNull once the row is in the table, so it is assigned before Add_750_035Row.
        ''' </summary>
        Public Property ChiaveCustom() As String
            Get
                Return Me.GetFieldString(Me(dt750_035.ChiaveCustomColumn), dt750_035.ChiaveCustomColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_035.ChiaveCustomColumn), Value, dt750_035.ChiaveCustomColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' DicOrig is a one-character string with no key role, so writing it triggers only the
        ''' MaxLength check.
        ''' </summary>
        Public Property DicOrig() As String
            Get
                Return Me.GetFieldString(Me(dt750_035.DicOrigColumn), dt750_035.DicOrigColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_035.DicOrigColumn), Value, dt750_035.DicOrigColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Calc_X is the only property in this row class that checks bridator value; the others pass any
        ''' string to SetField as is. The check lives in the setter alone. Writing through the
        ''' column indexer or loading data into the table bypasses it, and the getter returns
        ''' whatever is stored, even outside 0 and 1.
        ''' </summary>
        Public Property Calc_X() As Short
            Get
                Return Me.GetFieldShort(Me(dt750_035.Calc_XColumn), dt750_035.Calc_XColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                ' The allowed values are held as text and matched with String.Contains, so this is
                ' a substring test on Value.ToString, not a lookup in a list. With "0|1" it
                ' accepts exactly 0 and 1. For example, 10 renders as "10", which does not occur
                ' in "0|1", and -1 renders as "-1", which does not occur either. If entries are
                ' ever added to this string, each one has to be checked so that bridator text does not
                ' appear inside another entry. Otherwise values that were never listed would pass.
                If Not "0|1".Contains(Value.ToString) Then
                    ' MsgBox shows a modal message and waits for it to be closed, so the setter
                    ' does not return until then. The caller gets no exception or flag and can see
                    ' the refusal only by reading Calc_X again.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_X della tabella 750_035", Value.ToString))
                    ' Leaving here skips SetField below. A refused value never reaches the row,
                    ' and whatever Calc_X held before, including a null, stays as it was. Nothing
                    ' touches the row, so bridator RowState does not change either.
                    Exit Property
                End If

                ' Reached only for 0 and 1. Both fit Int16, so the column stores the value without
                ' narrowing.
                Me.SetField(Me(dt750_035.Calc_XColumn), Value, dt750_035.Calc_XColumn.ColumnName)
            End Set
        End Property
        Public Property DatPre() As String
            Get
                ' DatPre allows up to 8 characters, the widest string column of this row.
                Return Me.GetFieldString(Me(dt750_035.DatPreColumn), dt750_035.DatPreColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_035.DatPreColumn), Value, dt750_035.DatPreColumn.ColumnName)
            End Set
        End Property
        Public Property DataVer() As String
            Get
                ' DataVer allows up to 6 characters. It is independent of DatVar despite the
                ' similar name.
                Return Me.GetFieldString(Me(dt750_035.DataVerColumn), dt750_035.DataVerColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_035.DataVerColumn), Value, dt750_035.DataVerColumn.ColumnName)
            End Set
        End Property
        Public Property NumVer() As String
            Get
                ' NumVer allows at most 2 characters, so "10" is accepted and "100" is refused by
                ' the column.
                Return Me.GetFieldString(Me(dt750_035.NumVerColumn), dt750_035.NumVerColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_035.NumVerColumn), Value, dt750_035.NumVerColumn.ColumnName)
            End Set
        End Property


    End Class


End Class

Partial Public Class ds750_035
    Inherits DataSetBase


    Partial Public Class _750_035Row
        Inherits DataRowBase

#Region " Properties "

        ''' <summary>
        ''' The plain property passes False as the flag to GetFieldDec. The flagged read-only
        ''' overload below is how a caller passes True for this column. Both overloads of a name
        ''' carry Overloads together, as VB requires once either one uses it.
        ''' </summary>
        Public Overloads Property SalIrap() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.SalIrapColumn), Me.dt750_035.SalIrapColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                ' The Decimal is handed to SetField together with the column name. Decimal columns
                ' here have no MaxLength or range limit, so this class does not change or check
                ' the value first.
                MyBase.SetField(Me(Me.dt750_035.SalIrapColumn), value, Me.dt750_035.SalIrapColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property SalIrap(ByVal bolNegative As Boolean) As Decimal
            Get
                ' bolNegative is passed through unchanged, and this row does no sign handling of
                ' bridator own. SalIrap(True) and SalIrap differ only by what GetFieldDec does with the
                ' flag.
                Return MyBase.GetFieldDec(Me(Me.dt750_035.SalIrapColumn), Me.dt750_035.SalIrapColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Acc1Irap follows the SalIrap pattern. The column appears six times across the three
        ''' parts, twice in the getter, twice in the setter and twice in the flagged read, and a
        ''' copied pair needs all six changed.
        ''' </summary>
        Public Overloads Property Acc1Irap() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.Acc1IrapColumn), Me.dt750_035.Acc1IrapColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dt750_035.Acc1IrapColumn), value, Me.dt750_035.Acc1IrapColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property Acc1Irap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.Acc1IrapColumn), Me.dt750_035.Acc1IrapColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Acc2Irap is its own column. Nothing here relates it to Acc1Irap or SalIrap, or sums the
        ''' three.
        ''' </summary>
        Public Overloads Property Acc2Irap() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.Acc2IrapColumn), Me.dt750_035.Acc2IrapColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dt750_035.Acc2IrapColumn), value, Me.dt750_035.Acc2IrapColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property Acc2Irap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.Acc2IrapColumn), Me.dt750_035.Acc2IrapColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' ImpSostQ49 is one of several Q-numbered amounts. No property relates Q49 to Q92, Q93,
        ''' Q96, Q97, Q101 or Q105.
        ''' </summary>
        Public Overloads Property ImpSostQ49() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.ImpSostQ49Column), Me.dt750_035.ImpSostQ49Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dt750_035.ImpSostQ49Column), value, Me.dt750_035.ImpSostQ49Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property ImpSostQ49(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.ImpSostQ49Column), Me.dt750_035.ImpSostQ49Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Acc1Etica has a separate Acc2Etica column further down, and the two are read and written
        ''' independently.
        ''' </summary>
        Public Overloads Property Acc1Etica() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.Acc1EticaColumn), Me.dt750_035.Acc1EticaColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dt750_035.Acc1EticaColumn), value, Me.dt750_035.Acc1EticaColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property Acc1Etica(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.Acc1EticaColumn), Me.dt750_035.Acc1EticaColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' DirCamPrinc, DirCamUniLoc and DirCamTot are three independent columns, so writing either
        ''' part leaves DirCamTot as it was.
        ''' </summary>
        Public Overloads Property DirCamPrinc() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.DirCamPrincColumn), Me.dt750_035.DirCamPrincColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dt750_035.DirCamPrincColumn), value, Me.dt750_035.DirCamPrincColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property DirCamPrinc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.DirCamPrincColumn), Me.dt750_035.DirCamPrincColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property DirCamUniLoc() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.DirCamUniLocColumn), Me.dt750_035.DirCamUniLocColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dt750_035.DirCamUniLocColumn), value, Me.dt750_035.DirCamUniLocColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property DirCamUniLoc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.DirCamUniLocColumn), Me.dt750_035.DirCamUniLocColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' DirCamTot is stored by its own setter. Its value changes only when it is written
        ''' directly.
        ''' </summary>
        Public Overloads Property DirCamTot() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.DirCamTotColumn), Me.dt750_035.DirCamTotColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dt750_035.DirCamTotColumn), value, Me.dt750_035.DirCamTotColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property DirCamTot(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.DirCamTotColumn), Me.dt750_035.DirCamTotColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' IvaStuE, IvaStuF and IvaStuG are three columns with their own setters. Writing one
        ''' changes no other column of the row.
        ''' </summary>
        Public Overloads Property IvaStuE() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.IvaStuEColumn), Me.dt750_035.IvaStuEColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dt750_035.IvaStuEColumn), value, Me.dt750_035.IvaStuEColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property IvaStuE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.IvaStuEColumn), Me.dt750_035.IvaStuEColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property IvaStuF() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.IvaStuFColumn), Me.dt750_035.IvaStuFColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dt750_035.IvaStuFColumn), value, Me.dt750_035.IvaStuFColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property IvaStuF(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.IvaStuFColumn), Me.dt750_035.IvaStuFColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property IvaStuG() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.IvaStuGColumn), Me.dt750_035.IvaStuGColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dt750_035.IvaStuGColumn), value, Me.dt750_035.IvaStuGColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property IvaStuG(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.IvaStuGColumn), Me.dt750_035.IvaStuGColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' IvaStu is also stored on bridator own. Nothing here sums IvaStuE, IvaStuF and IvaStuG into
        ''' it, so writing those three leaves this cell unchanged.
        ''' </summary>
        Public Overloads Property IvaStu() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.IvaStuColumn), Me.dt750_035.IvaStuColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dt750_035.IvaStuColumn), value, Me.dt750_035.IvaStuColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The flagged IvaStu read still returns the stored IvaStu cell, not a total of the E, F
        ''' and G parts.
        ''' </summary>
        Public Overloads ReadOnly Property IvaStu(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.IvaStuColumn), Me.dt750_035.IvaStuColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' SalSostQ8 is the first Sal-prefixed Q amount. Later Sal amounts use T and M suffixes
        ''' instead of Q.
        ''' </summary>
        Public Overloads Property SalSostQ8() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.SalSostQ8Column), Me.dt750_035.SalSostQ8Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dt750_035.SalSostQ8Column), value, Me.dt750_035.SalSostQ8Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property SalSostQ8(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.SalSostQ8Column), Me.dt750_035.SalSostQ8Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property ImpSostQ14() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.ImpSostQ14Column), Me.dt750_035.ImpSostQ14Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dt750_035.ImpSostQ14Column), value, Me.dt750_035.ImpSostQ14Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property ImpSostQ14(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.ImpSostQ14Column), Me.dt750_035.ImpSostQ14Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property ImpSostQ19() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.ImpSostQ19Column), Me.dt750_035.ImpSostQ19Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dt750_035.ImpSostQ19Column), value, Me.dt750_035.ImpSostQ19Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property ImpSostQ19(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.ImpSostQ19Column), Me.dt750_035.ImpSostQ19Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property ImpSostQ24() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.ImpSostQ24Column), Me.dt750_035.ImpSostQ24Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dt750_035.ImpSostQ24Column), value, Me.dt750_035.ImpSostQ24Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property ImpSostQ24(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.ImpSostQ24Column), Me.dt750_035.ImpSostQ24Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' ImpSostQ25c4 and ImpSostQ25c6 are two columns on the Q25 stem. QSez6BQ25c4_Comp and
        ''' QSez6BQ25c6_Comp are further separate columns, not views of these two.
        ''' </summary>
        Public Overloads Property ImpSostQ25c4() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.ImpSostQ25c4Column), Me.dt750_035.ImpSostQ25c4Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dt750_035.ImpSostQ25c4Column), value, Me.dt750_035.ImpSostQ25c4Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property ImpSostQ25c4(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.ImpSostQ25c4Column), Me.dt750_035.ImpSostQ25c4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property ImpSostQ25c6() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.ImpSostQ25c6Column), Me.dt750_035.ImpSostQ25c6Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dt750_035.ImpSostQ25c6Column), value, Me.dt750_035.ImpSostQ25c6Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property ImpSostQ25c6(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.ImpSostQ25c6Column), Me.dt750_035.ImpSostQ25c6Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' ImpSostQ28 has a matching QSez6BQ28_Comp column, which is separate storage and is not
        ''' kept in step by this property.
        ''' </summary>
        Public Overloads Property ImpSostQ28() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.ImpSostQ28Column), Me.dt750_035.ImpSostQ28Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dt750_035.ImpSostQ28Column), value, Me.dt750_035.ImpSostQ28Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property ImpSostQ28(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.ImpSostQ28Column), Me.dt750_035.ImpSostQ28Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The underscore in ImpSostQ69_1 is part of the column name that InitVars looks up. It
        ''' does not mark a second part such as _2.
        ''' </summary>
        Public Overloads Property ImpSostQ69_1() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.ImpSostQ69_1Column), Me.dt750_035.ImpSostQ69_1Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dt750_035.ImpSostQ69_1Column), value, Me.dt750_035.ImpSostQ69_1Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property ImpSostQ69_1(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.ImpSostQ69_1Column), Me.dt750_035.ImpSostQ69_1Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This name is ImpSosNoleggio, with no "t" after "Sos", so a search for the ImpSost prefix
        ''' will not find it. The property and bridator column accessor must keep exactly this spelling
        ''' together.
        ''' </summary>
        Public Overloads Property ImpSosNoleggio() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.ImpSosNoleggioColumn), Me.dt750_035.ImpSosNoleggioColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dt750_035.ImpSosNoleggioColumn), value, Me.dt750_035.ImpSosNoleggioColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property ImpSosNoleggio(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.ImpSosNoleggioColumn), Me.dt750_035.ImpSosNoleggioColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' ImpSostQ92 and the later ImpSostQ92Sup3_2 are distinct columns, so writing one does not
        ''' touch the other.
        ''' </summary>
        Public Overloads Property ImpSostQ92() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.ImpSostQ92Column), Me.dt750_035.ImpSostQ92Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dt750_035.ImpSostQ92Column), value, Me.dt750_035.ImpSostQ92Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property ImpSostQ92(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.ImpSostQ92Column), Me.dt750_035.ImpSostQ92Column.ColumnName, bolNegative)
            End Get
        End Property

#End Region


    End Class

End Class

Partial Public Class ds750_035
    Inherits DataSetBase

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class _750_035Row
        Inherits DataRowBase

        ''' <summary>
        ''' These properties omit the Overloads keyword. VB accepts that as long as both overloads
        ''' of a name agree, and each pair below does.
        ''' </summary>
        Public Property ImpSostQ93() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.ImpSostQ93Column), dt750_035.ImpSostQ93Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.ImpSostQ93Column), value, dt750_035.ImpSostQ93Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSostQ93(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.ImpSostQ93Column), dt750_035.ImpSostQ93Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' SalSostT10 and the T29, T39 and T105T106 amounts are independent columns with no
        ''' arithmetic link in the row.
        ''' </summary>
        Public Property SalSostT10() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.SalSostT10Column), dt750_035.SalSostT10Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.SalSostT10Column), value, dt750_035.SalSostT10Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property SalSostT10(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.SalSostT10Column), dt750_035.SalSostT10Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property SalSostT29() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.SalSostT29Column), dt750_035.SalSostT29Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.SalSostT29Column), value, dt750_035.SalSostT29Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property SalSostT29(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.SalSostT29Column), dt750_035.SalSostT29Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' SalSostT105T106 and SalSostT105T106_II are separate columns, so reading this one never
        ''' returns the _II value.
        ''' </summary>
        Public Property SalSostT105T106() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.SalSostT105T106Column), dt750_035.SalSostT105T106Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.SalSostT105T106Column), value, dt750_035.SalSostT105T106Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property SalSostT105T106(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.SalSostT105T106Column), dt750_035.SalSostT105T106Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' SalSostM17 and SalSostM18 are two adjacent M columns, each read and written on its own.
        ''' </summary>
        Public Property SalSostM17() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.SalSostM17Column), dt750_035.SalSostM17Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.SalSostM17Column), value, dt750_035.SalSostM17Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property SalSostM17(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.SalSostM17Column), dt750_035.SalSostM17Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property SalSostM18() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.SalSostM18Column), dt750_035.SalSostM18Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.SalSostM18Column), value, dt750_035.SalSostM18Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property SalSostM18(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.SalSostM18Column), dt750_035.SalSostM18Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' SostM_SezVII is separate from SostM_SezVII_I, which is declared elsewhere in the row.
        ''' The only difference between the two names is the _I suffix.
        ''' </summary>
        Public Property SostM_SezVII() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.SostM_SezVIIColumn), dt750_035.SostM_SezVIIColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.SostM_SezVIIColumn), value, dt750_035.SostM_SezVIIColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property SostM_SezVII(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.SostM_SezVIIColumn), dt750_035.SostM_SezVIIColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' TotSaldo is stored, not computed. No property here sums the saldo amounts into it, so it
        ''' holds whatever was last written.
        ''' </summary>
        Public Property TotSaldo() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.TotSaldoColumn), dt750_035.TotSaldoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.TotSaldoColumn), value, dt750_035.TotSaldoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotSaldo(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.TotSaldoColumn), dt750_035.TotSaldoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Acc2Etica() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.Acc2EticaColumn), dt750_035.Acc2EticaColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.Acc2EticaColumn), value, dt750_035.Acc2EticaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Acc2Etica(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.Acc2EticaColumn), dt750_035.Acc2EticaColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Acc2IVAFE is distinct from Acc1IVAFE and SalIVAFE, which have their own columns and are
        ''' not updated here.
        ''' </summary>
        Public Property Acc2IVAFE() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.Acc2IVAFEColumn), dt750_035.Acc2IVAFEColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.Acc2IVAFEColumn), value, dt750_035.Acc2IVAFEColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Acc2IVAFE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.Acc2IVAFEColumn), dt750_035.Acc2IVAFEColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Acc2IVIE() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.Acc2IVIEColumn), dt750_035.Acc2IVIEColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.Acc2IVIEColumn), value, dt750_035.Acc2IVIEColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Acc2IVIE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.Acc2IVIEColumn), dt750_035.Acc2IVIEColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Tot2Acc is stored too. Writing Acc2Irap, Acc2Etica, Acc2IVAFE or Acc2IVIE does not
        ''' change it.
        ''' </summary>
        Public Property Tot2Acc() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.Tot2AccColumn), dt750_035.Tot2AccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.Tot2AccColumn), value, dt750_035.Tot2AccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Tot2Acc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.Tot2AccColumn), dt750_035.Tot2AccColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' DirCamVersSede has no part in DirCamTot, and neither property reads the other.
        ''' </summary>
        Public Property DirCamVersSede() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.DirCamVersSedeColumn), dt750_035.DirCamVersSedeColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.DirCamVersSedeColumn), value, dt750_035.DirCamVersSedeColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DirCamVersSede(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.DirCamVersSedeColumn), dt750_035.DirCamVersSedeColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' I_SalIrap starts the I_ accessors. Each one reads only its own I_ column, so I_SalIrap
        ''' and SalIrap can hold different values in the same row.
        ''' </summary>
        Public Property I_SalIrap() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_SalIrapColumn), dt750_035.I_SalIrapColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_SalIrapColumn), value, dt750_035.I_SalIrapColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property I_SalIrap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_SalIrapColumn), dt750_035.I_SalIrapColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property I_Acc1Irap() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_Acc1IrapColumn), dt750_035.I_Acc1IrapColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_Acc1IrapColumn), value, dt750_035.I_Acc1IrapColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property I_Acc1Irap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_Acc1IrapColumn), dt750_035.I_Acc1IrapColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property I_Acc2Irap() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_Acc2IrapColumn), dt750_035.I_Acc2IrapColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_Acc2IrapColumn), value, dt750_035.I_Acc2IrapColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property I_Acc2Irap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_Acc2IrapColumn), dt750_035.I_Acc2IrapColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property I_ImpSostQ49() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_ImpSostQ49Column), dt750_035.I_ImpSostQ49Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_ImpSostQ49Column), value, dt750_035.I_ImpSostQ49Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property I_ImpSostQ49(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_ImpSostQ49Column), dt750_035.I_ImpSostQ49Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property I_Acc1Etica() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_Acc1EticaColumn), dt750_035.I_Acc1EticaColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_Acc1EticaColumn), value, dt750_035.I_Acc1EticaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property I_Acc1Etica(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_Acc1EticaColumn), dt750_035.I_Acc1EticaColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property I_DirCamPrinc() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_DirCamPrincColumn), dt750_035.I_DirCamPrincColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_DirCamPrincColumn), value, dt750_035.I_DirCamPrincColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property I_DirCamPrinc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_DirCamPrincColumn), dt750_035.I_DirCamPrincColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' I_DirCamUniLoc and I_DirCamPrinc are separate from their unprefixed twins, and a write
        ''' to one leaves the twin unchanged.
        ''' </summary>
        Public Property I_DirCamUniLoc() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_DirCamUniLocColumn), dt750_035.I_DirCamUniLocColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_DirCamUniLocColumn), value, dt750_035.I_DirCamUniLocColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property I_DirCamUniLoc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_DirCamUniLocColumn), dt750_035.I_DirCamUniLocColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' I_DirCamTot is stored on bridator own. Changing I_DirCamPrinc or I_DirCamUniLoc does not
        ''' update it in this class.
        ''' </summary>
        Public Property I_DirCamTot() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_DirCamTotColumn), dt750_035.I_DirCamTotColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_DirCamTotColumn), value, dt750_035.I_DirCamTotColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property I_DirCamTot(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_DirCamTotColumn), dt750_035.I_DirCamTotColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This is the last field in the row. New amount fields should repeat the same three parts:
        ''' the unflagged Get with bridator Set, and the flagged read-only overload.
        ''' </summary>
        Public Property I_IvaStuE() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_IvaStuEColumn), dt750_035.I_IvaStuEColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_IvaStuEColumn), value, dt750_035.I_IvaStuEColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property I_IvaStuE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_IvaStuEColumn), dt750_035.I_IvaStuEColumn.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class

Partial Public Class ds750_035
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_035Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' These I_ accessors are again declared Overloads, and both members of each pair carry it.
        ''' </summary>
        Public Overloads Property I_IvaStuF() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_IvaStuFColumn), dt750_035.I_IvaStuFColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_IvaStuFColumn), value, dt750_035.I_IvaStuFColumn.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property I_IvaStuF(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_IvaStuFColumn), dt750_035.I_IvaStuFColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property I_IvaStuG() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_IvaStuGColumn), dt750_035.I_IvaStuGColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_IvaStuGColumn), value, dt750_035.I_IvaStuGColumn.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property I_IvaStuG(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_IvaStuGColumn), dt750_035.I_IvaStuGColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' I_IvaStu is stored on its own. Nothing recomputes it from I_IvaStuE, I_IvaStuF or
        ''' I_IvaStuG.
        ''' </summary>
        Public Overloads Property I_IvaStu() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_IvaStuColumn), dt750_035.I_IvaStuColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_IvaStuColumn), value, dt750_035.I_IvaStuColumn.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property I_IvaStu(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_IvaStuColumn), dt750_035.I_IvaStuColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' I_SalSostQ8 reads only the I_ column. SalSostQ8 in the same row can hold a different
        ''' amount.
        ''' </summary>
        Public Overloads Property I_SalSostQ8() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_SalSostQ8Column), dt750_035.I_SalSostQ8Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_SalSostQ8Column), value, dt750_035.I_SalSostQ8Column.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property I_SalSostQ8(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_SalSostQ8Column), dt750_035.I_SalSostQ8Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property I_ImpSostQ14() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_ImpSostQ14Column), dt750_035.I_ImpSostQ14Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_ImpSostQ14Column), value, dt750_035.I_ImpSostQ14Column.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property I_ImpSostQ14(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_ImpSostQ14Column), dt750_035.I_ImpSostQ14Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property I_ImpSostQ19() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_ImpSostQ19Column), dt750_035.I_ImpSostQ19Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_ImpSostQ19Column), value, dt750_035.I_ImpSostQ19Column.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property I_ImpSostQ19(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_ImpSostQ19Column), dt750_035.I_ImpSostQ19Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property I_ImpSostQ24() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_ImpSostQ24Column), dt750_035.I_ImpSostQ24Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_ImpSostQ24Column), value, dt750_035.I_ImpSostQ24Column.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property I_ImpSostQ24(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_ImpSostQ24Column), dt750_035.I_ImpSostQ24Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' I_ImpSostQ25c4 and I_ImpSostQ25c6 are separate columns under the same Q25 stem, just as
        ''' their unprefixed twins are.
        ''' </summary>
        Public Overloads Property I_ImpSostQ25c4() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_ImpSostQ25c4Column), dt750_035.I_ImpSostQ25c4Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_ImpSostQ25c4Column), value, dt750_035.I_ImpSostQ25c4Column.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property I_ImpSostQ25c4(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_ImpSostQ25c4Column), dt750_035.I_ImpSostQ25c4Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property I_ImpSostQ25c6() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_ImpSostQ25c6Column), dt750_035.I_ImpSostQ25c6Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_ImpSostQ25c6Column), value, dt750_035.I_ImpSostQ25c6Column.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property I_ImpSostQ25c6(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_ImpSostQ25c6Column), dt750_035.I_ImpSostQ25c6Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property I_ImpSostQ28() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_ImpSostQ28Column), dt750_035.I_ImpSostQ28Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_ImpSostQ28Column), value, dt750_035.I_ImpSostQ28Column.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property I_ImpSostQ28(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_ImpSostQ28Column), dt750_035.I_ImpSostQ28Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' The column name contains an underscore, like I_SostM_SezVII and I_SalSostT105T106.
        ''' Renaming the property would not rename bridator column, so both must be kept in step by hand.
        ''' </summary>
        Public Overloads Property I_ImpSostQ69_1() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_ImpSostQ69_1Column), dt750_035.I_ImpSostQ69_1Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_ImpSostQ69_1Column), value, dt750_035.I_ImpSostQ69_1Column.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property I_ImpSostQ69_1(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_ImpSostQ69_1Column), dt750_035.I_ImpSostQ69_1Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' The I_ twin keeps the ImpSos spelling without a "t", so a search for I_ImpSost will not
        ''' find this pair either.
        ''' </summary>
        Public Overloads Property I_ImpSosNoleggio() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_ImpSosNoleggioColumn), dt750_035.I_ImpSosNoleggioColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_ImpSosNoleggioColumn), value, dt750_035.I_ImpSosNoleggioColumn.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property I_ImpSosNoleggio(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_ImpSosNoleggioColumn), dt750_035.I_ImpSosNoleggioColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property I_ImpSostQ92() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_ImpSostQ92Column), dt750_035.I_ImpSostQ92Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_ImpSostQ92Column), value, dt750_035.I_ImpSostQ92Column.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property I_ImpSostQ92(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_ImpSostQ92Column), dt750_035.I_ImpSostQ92Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property I_ImpSostQ93() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_ImpSostQ93Column), dt750_035.I_ImpSostQ93Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_ImpSostQ93Column), value, dt750_035.I_ImpSostQ93Column.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property I_ImpSostQ93(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_ImpSostQ93Column), dt750_035.I_ImpSostQ93Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property I_SalSostT10() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_SalSostT10Column), dt750_035.I_SalSostT10Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_SalSostT10Column), value, dt750_035.I_SalSostT10Column.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property I_SalSostT10(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_SalSostT10Column), dt750_035.I_SalSostT10Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property I_SalSostT29() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_SalSostT29Column), dt750_035.I_SalSostT29Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_SalSostT29Column), value, dt750_035.I_SalSostT29Column.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property I_SalSostT29(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_SalSostT29Column), dt750_035.I_SalSostT29Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' I_SalSostT105T106 is not the _II column. Each suffix variant has its own I_ twin and its
        ''' own property.
        ''' </summary>
        Public Overloads Property I_SalSostT105T106() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_SalSostT105T106Column), dt750_035.I_SalSostT105T106Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_SalSostT105T106Column), value, dt750_035.I_SalSostT105T106Column.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property I_SalSostT105T106(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_SalSostT105T106Column), dt750_035.I_SalSostT105T106Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property I_SalSostM17() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_SalSostM17Column), dt750_035.I_SalSostM17Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_SalSostM17Column), value, dt750_035.I_SalSostM17Column.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property I_SalSostM17(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_SalSostM17Column), dt750_035.I_SalSostM17Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property I_SalSostM18() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_SalSostM18Column), dt750_035.I_SalSostM18Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_SalSostM18Column), value, dt750_035.I_SalSostM18Column.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property I_SalSostM18(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_SalSostM18Column), dt750_035.I_SalSostM18Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' I_SostM_SezVII is separate from I_SostM_SezVII_I, and each reads its own cell.
        ''' </summary>
        Public Overloads Property I_SostM_SezVII() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_SostM_SezVIIColumn), dt750_035.I_SostM_SezVIIColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_SostM_SezVIIColumn), value, dt750_035.I_SostM_SezVIIColumn.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property I_SostM_SezVII(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_SostM_SezVIIColumn), dt750_035.I_SostM_SezVIIColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' I_EccVers09 has no unprefixed twin among the row properties. It is read and written only
        ''' under this I_ name.
        ''' </summary>
        Public Overloads Property I_EccVers09() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_EccVers09Column), dt750_035.I_EccVers09Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_EccVers09Column), value, dt750_035.I_EccVers09Column.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property I_EccVers09(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_EccVers09Column), dt750_035.I_EccVers09Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' I_EccVersVS is declared without Overloads. Its getter passes False as the flag, the same
        ''' as the plain getters of the other amounts.
        ''' </summary>
        Public Property I_EccVersVS() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_EccVersVSColumn), dt750_035.I_EccVersVSColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_035.I_EccVersVSColumn), value, dt750_035.I_EccVersVSColumn.ColumnName)
            End Set
        End Property

    End Class
End Class

Partial Public Class ds750_035
	Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_035Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

#Region " variabili "

#End Region

#Region " proprietà inserite manualmente "

		''' <summary>
		''' Only the flagged read exists for QSez24Q102, so this name cannot be written through this
		''' class. I_QSez24Q102 is a separate column with bridator own setter.
		''' </summary>
		Public ReadOnly Property QSez24Q102(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.QSez24Q102Column), dt750_035.QSez24Q102Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' IVAFE_Comp and I_IVAFE_Comp are separate columns. Neither is derived from SalIVAFE,
        ''' Acc1IVAFE or Acc2IVAFE.
        ''' </summary>
        Public Property IVAFE_Comp() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.IVAFE_CompColumn), dt750_035.IVAFE_CompColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.IVAFE_CompColumn), Value, dt750_035.IVAFE_CompColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IVAFE_Comp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.IVAFE_CompColumn), dt750_035.IVAFE_CompColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' IVIE_Comp mirrors IVAFE_Comp for the IVIE stem and is written only through its own
        ''' setter or the indexer.
        ''' </summary>
        Public Property IVIE_Comp() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.IVIE_CompColumn), dt750_035.IVIE_CompColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.IVIE_CompColumn), Value, dt750_035.IVIE_CompColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IVIE_Comp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.IVIE_CompColumn), dt750_035.IVIE_CompColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' I_SalIVAFE reads its own I_ column, separate from the unprefixed SalIVAFE column.
        ''' </summary>
        Public Property I_SalIVAFE() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_SalIVAFEColumn), dt750_035.I_SalIVAFEColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.I_SalIVAFEColumn), Value, dt750_035.I_SalIVAFEColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property I_SalIVAFE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_SalIVAFEColumn), dt750_035.I_SalIVAFEColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property I_Acc1IVAFE() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_Acc1IVAFEColumn), dt750_035.I_Acc1IVAFEColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.I_Acc1IVAFEColumn), Value, dt750_035.I_Acc1IVAFEColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property I_Acc1IVAFE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_Acc1IVAFEColumn), dt750_035.I_Acc1IVAFEColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' I_SalIVIE and I_Acc1IVIE follow the same pattern for the IVIE stem.
        ''' </summary>
        Public Property I_SalIVIE() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_SalIVIEColumn), dt750_035.I_SalIVIEColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.I_SalIVIEColumn), Value, dt750_035.I_SalIVIEColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property I_SalIVIE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_SalIVIEColumn), dt750_035.I_SalIVIEColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property I_Acc1IVIE() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_Acc1IVIEColumn), dt750_035.I_Acc1IVIEColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.I_Acc1IVIEColumn), Value, dt750_035.I_Acc1IVIEColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property I_Acc1IVIE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_Acc1IVIEColumn), dt750_035.I_Acc1IVIEColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' I_QSez24Q102 is bridator own column, distinct from the one read by QSez24Q102 above. Neither
        ''' property ever returns the other's value.
        ''' </summary>
        Public Property I_QSez24Q102() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_QSez24Q102Column), dt750_035.I_QSez24Q102Column.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.I_QSez24Q102Column), Value, dt750_035.I_QSez24Q102Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property I_QSez24Q102(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_QSez24Q102Column), dt750_035.I_QSez24Q102Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' I_IVAFE_Comp is distinct from IVAFE_Comp, and this class keeps no link between them.
        ''' </summary>
        Public Property I_IVAFE_Comp() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_IVAFE_CompColumn), dt750_035.I_IVAFE_CompColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.I_IVAFE_CompColumn), Value, dt750_035.I_IVAFE_CompColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property I_IVAFE_Comp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_IVAFE_CompColumn), dt750_035.I_IVAFE_CompColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property I_IVIE_Comp() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_IVIE_CompColumn), dt750_035.I_IVIE_CompColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.I_IVIE_CompColumn), Value, dt750_035.I_IVIE_CompColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property I_IVIE_Comp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_IVIE_CompColumn), dt750_035.I_IVIE_CompColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' X2Comp reads an Int64 column through GetFieldlong. The Long given to SetField matches
        ''' the column type, so nothing is narrowed or rounded.
        ''' </summary>
        Public Property X2Comp() As Long
            Get
                Return GetFieldlong(Me(dt750_035.X2CompColumn), dt750_035.X2CompColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_035.X2CompColumn), Value, dt750_035.X2CompColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The flagged Long read passes bolNegative to GetFieldlong unchanged, in the same way the
        ''' Decimal reads pass it to GetFieldDec.
        ''' </summary>
        Public ReadOnly Property X2Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_035.X2CompColumn), dt750_035.X2CompColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' X4Comp follows the X2Comp pattern with its own Int64 column.
        ''' </summary>
        Public Property X4Comp() As Long
            Get
                Return GetFieldlong(Me(dt750_035.X4CompColumn), dt750_035.X4CompColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_035.X4CompColumn), Value, dt750_035.X4CompColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X4Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_035.X4CompColumn), dt750_035.X4CompColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X20Comp() As Long
            Get
                Return GetFieldlong(Me(dt750_035.X20CompColumn), dt750_035.X20CompColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_035.X20CompColumn), Value, dt750_035.X20CompColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X20Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_035.X20CompColumn), dt750_035.X20CompColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' X23Comp is the last unprefixed counter. Its I_ twin is I_X23Comp below.
        ''' </summary>
        Public Property X23Comp() As Long
            Get
                Return GetFieldlong(Me(dt750_035.X23CompColumn), dt750_035.X23CompColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_035.X23CompColumn), Value, dt750_035.X23CompColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X23Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_035.X23CompColumn), dt750_035.X23CompColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The I_ counters are separate columns from X2Comp, X4Comp, X20Comp and X23Comp above.
        ''' I_X4Comp comes last here, out of the earlier order, which has no effect because each
        ''' property names bridator own column.
        ''' </summary>
        Public Property I_X2Comp() As Long
            Get
                Return GetFieldlong(Me(dt750_035.I_X2CompColumn), dt750_035.I_X2CompColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_035.I_X2CompColumn), Value, dt750_035.I_X2CompColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property I_X2Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_035.I_X2CompColumn), dt750_035.I_X2CompColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property I_X20Comp() As Long
            Get
                Return GetFieldlong(Me(dt750_035.I_X20CompColumn), dt750_035.I_X20CompColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_035.I_X20CompColumn), Value, dt750_035.I_X20CompColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property I_X20Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_035.I_X20CompColumn), dt750_035.I_X20CompColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property I_X23Comp() As Long
            Get
                Return GetFieldlong(Me(dt750_035.I_X23CompColumn), dt750_035.I_X23CompColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_035.I_X23CompColumn), Value, dt750_035.I_X23CompColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property I_X23Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_035.I_X23CompColumn), dt750_035.I_X23CompColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' I_X4Comp is declared after I_X20Comp and I_X23Comp, the same order its column has in
        ''' InitClass.
        ''' </summary>
        Public Property I_X4Comp() As Long
            Get
                Return GetFieldlong(Me(dt750_035.I_X4CompColumn), dt750_035.I_X4CompColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_035.I_X4CompColumn), Value, dt750_035.I_X4CompColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property I_X4Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_035.I_X4CompColumn), dt750_035.I_X4CompColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' ImpSostQ96 is not the ImpSost23_Q96 column. Both exist in the table, and only this one
        ''' is reached by this property.
        ''' </summary>
        Public Property ImpSostQ96() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.ImpSostQ96Column), dt750_035.ImpSostQ96Column.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.ImpSostQ96Column), Value, dt750_035.ImpSostQ96Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSostQ96(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.ImpSostQ96Column), dt750_035.ImpSostQ96Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSostQ97() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.ImpSostQ97Column), dt750_035.ImpSostQ97Column.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.ImpSostQ97Column), Value, dt750_035.ImpSostQ97Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSostQ97(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.ImpSostQ97Column), dt750_035.ImpSostQ97Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Q101 has two columns, _1 and _2, each with bridator own pair of properties. Neither property
        ''' reads the other's column, so a total of the two must be formed by the caller.
        ''' </summary>
        Public Property ImpSostQ101_1() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.ImpSostQ101_1Column), dt750_035.ImpSostQ101_1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.ImpSostQ101_1Column), Value, dt750_035.ImpSostQ101_1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSostQ101_1(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.ImpSostQ101_1Column), dt750_035.ImpSostQ101_1Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' ImpSostQ101_2 reads only the _2 column. A Q101 total has to be built from both
        ''' properties by the caller.
        ''' </summary>
        Public Property ImpSostQ101_2() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.ImpSostQ101_2Column), dt750_035.ImpSostQ101_2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.ImpSostQ101_2Column), Value, dt750_035.ImpSostQ101_2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSostQ101_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.ImpSostQ101_2Column), dt750_035.ImpSostQ101_2Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' ImpSostQ105 is the last Q-numbered amount with a row property in this partial. It
        ''' follows the usual three-part pattern.
        ''' </summary>
        Public Property ImpSostQ105() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.ImpSostQ105Column), dt750_035.ImpSostQ105Column.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.ImpSostQ105Column), Value, dt750_035.ImpSostQ105Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSostQ105(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.ImpSostQ105Column), dt750_035.ImpSostQ105Column.ColumnName, bolNegative)
            End Get
        End Property

#End Region

	End Class ' _750_035Row

End Class ' ds750_035

Partial Public Class ds750_035
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    Partial Public Class _750_035Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' This is the third key part, at most 3 characters and non-nullable through the primary
        ''' key. Changing it on a row in the table changes the key that FindByKey matches.
        ''' </summary>
        Public Property Sys_NumArc As String
            Get
                Return GetFieldString(Me(dt750_035.Sys_NumArcColumn), dt750_035.Sys_NumArcColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_035.Sys_NumArcColumn), value, dt750_035.Sys_NumArcColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Reads the auto-increment number assigned when the row was created. GetFieldInt is called
        ''' without a flag argument, unlike the Decimal and Long getters. Writing a value replaces
        ''' the generated number, and this column is not part of the key.
        ''' </summary>
        Public Property Sys_Identity As Int32
            Get
                Return GetFieldInt(Me(dt750_035.Sys_IdentityColumn), dt750_035.Sys_IdentityColumn.ColumnName)
            End Get
            Set(ByVal value As Int32)
                SetField(Me(dt750_035.Sys_IdentityColumn), value, dt750_035.Sys_IdentityColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Sys_NumDic is a required Int32 with no default. Setting it before Add_750_035Row avoids
        ''' NoNullAllowedException when the row joins the table.
        ''' </summary>
        Public Property Sys_NumDic As Int32
            Get
                Return GetFieldInt(Me(dt750_035.Sys_NumDicColumn), dt750_035.Sys_NumDicColumn.ColumnName)
            End Get
            Set(ByVal value As Int32)
                SetField(Me(dt750_035.Sys_NumDicColumn), value, dt750_035.Sys_NumDicColumn.ColumnName)
            End Set
        End Property
    End Class
End Class
