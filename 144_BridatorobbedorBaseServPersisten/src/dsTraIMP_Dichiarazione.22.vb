Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraIMP_Dichiarazione
    Inherits DataSetBase

    Partial Public Class _IMP_035Row
        Inherits DataRowBase

        ''' <summary>
        ''' This value is held as Long, not Decimal, so it is read through GetFieldlong instead
        ''' of GetFieldDec.
        ''' </summary>
        Public Property IE_AltreVar() As Long
            Get
                ' The parameterless getter always passes False as the sign flag. The overload
                ' that takes a flag forwards the caller's value instead.
                Return GetFieldlong(Me(dtIMP_035.IE_AltreVarColumn), dtIMP_035.IE_AltreVarColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                ' The column name is taken from the column object, so renaming the column
                ' keeps the name passed here in step.
                SetField(Me(dtIMP_035.IE_AltreVarColumn), Value, dtIMP_035.IE_AltreVarColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This overload is read-only, so writes always go through the parameterless setter and
        ''' take no sign flag.
        ''' </summary>
        Public ReadOnly Property IE_AltreVar(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_035.IE_AltreVarColumn), dtIMP_035.IE_AltreVarColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property OneriImpiegoB7() As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_035.OneriImpiegoB7Column), dtIMP_035.OneriImpiegoB7Column.ColumnName, False)
            End Get
            Set(Value As Decimal)
                SetField(Me(dtIMP_035.OneriImpiegoB7Column), Value, dtIMP_035.OneriImpiegoB7Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This pattern repeats for each Decimal field. The parameterless form passes False,
        ''' and this overload passes bolNegative through unchanged.
        ''' </summary>
        Public ReadOnly Property OneriImpiegoB7(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_035.OneriImpiegoB7Column), dtIMP_035.OneriImpiegoB7Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ValContAmmoImm() As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_035.ValContAmmoImmColumn), dtIMP_035.ValContAmmoImmColumn.ColumnName, False)
            End Get
            Set(Value As Decimal)
                SetField(Me(dtIMP_035.ValContAmmoImmColumn), Value, dtIMP_035.ValContAmmoImmColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ValContAmmoImm(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_035.ValContAmmoImmColumn), dtIMP_035.ValContAmmoImmColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ValContAmmoMat() As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_035.ValContAmmoMatColumn), dtIMP_035.ValContAmmoMatColumn.ColumnName, False)
            End Get
            Set(Value As Decimal)
                SetField(Me(dtIMP_035.ValContAmmoMatColumn), Value, dtIMP_035.ValContAmmoMatColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ValContAmmoMat(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_035.ValContAmmoMatColumn), dtIMP_035.ValContAmmoMatColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ValContContr() As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_035.ValContContrColumn), dtIMP_035.ValContContrColumn.ColumnName, False)
            End Get
            Set(Value As Decimal)
                SetField(Me(dtIMP_035.ValContContrColumn), Value, dtIMP_035.ValContContrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ValContContr(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_035.ValContContrColumn), dtIMP_035.ValContContrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property VarDimContr() As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_035.VarDimContrColumn), dtIMP_035.VarDimContrColumn.ColumnName, False)
            End Get
            Set(Value As Decimal)
                SetField(Me(dtIMP_035.VarDimContrColumn), Value, dtIMP_035.VarDimContrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property VarDimContr(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_035.VarDimContrColumn), dtIMP_035.VarDimContrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property VarAumMate() As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_035.VarAumMateColumn), dtIMP_035.VarAumMateColumn.ColumnName, False)
            End Get
            Set(Value As Decimal)
                SetField(Me(dtIMP_035.VarAumMateColumn), Value, dtIMP_035.VarAumMateColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property VarAumMate(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_035.VarAumMateColumn), dtIMP_035.VarAumMateColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ValContMate() As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_035.ValContMateColumn), dtIMP_035.ValContMateColumn.ColumnName, False)
            End Get
            Set(Value As Decimal)
                SetField(Me(dtIMP_035.ValContMateColumn), Value, dtIMP_035.ValContMateColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ValContMate(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_035.ValContMateColumn), dtIMP_035.ValContMateColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ValContRicavi() As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_035.ValContRicaviColumn), dtIMP_035.ValContRicaviColumn.ColumnName, False)
            End Get
            Set(Value As Decimal)
                SetField(Me(dtIMP_035.ValContRicaviColumn), Value, dtIMP_035.ValContRicaviColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ValContRicavi(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_035.ValContRicaviColumn), dtIMP_035.ValContRicaviColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property VarDimRicavi() As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_035.VarDimRicaviColumn), dtIMP_035.VarDimRicaviColumn.ColumnName, False)
            End Get
            Set(Value As Decimal)
                SetField(Me(dtIMP_035.VarDimRicaviColumn), Value, dtIMP_035.VarDimRicaviColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property VarDimRicavi(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_035.VarDimRicaviColumn), dtIMP_035.VarDimRicaviColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ValContLoca() As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_035.ValContLocaColumn), dtIMP_035.ValContLocaColumn.ColumnName, False)
            End Get
            Set(Value As Decimal)
                SetField(Me(dtIMP_035.ValContLocaColumn), Value, dtIMP_035.ValContLocaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ValContLoca(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_035.ValContLocaColumn), dtIMP_035.ValContLocaColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property VarContAlRic() As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_035.VarContAlRicColumn), dtIMP_035.VarContAlRicColumn.ColumnName, False)
            End Get
            Set(Value As Decimal)
                SetField(Me(dtIMP_035.VarContAlRicColumn), Value, dtIMP_035.VarContAlRicColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property VarContAlRic(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_035.VarContAlRicColumn), dtIMP_035.VarContAlRicColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property VarDimAlRic() As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_035.VarDimAlRicColumn), dtIMP_035.VarDimAlRicColumn.ColumnName, False)
            End Get
            Set(Value As Decimal)
                SetField(Me(dtIMP_035.VarDimAlRicColumn), Value, dtIMP_035.VarDimAlRicColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property VarDimAlRic(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_035.VarDimAlRicColumn), dtIMP_035.VarDimAlRicColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This field is Int16 and is read through GetFieldShort, which takes no sign flag. For
        ''' this reason it has no overload that takes bolNegative.
        ''' </summary>
        Public Property QuoAmmoSosp_Calc() As Int16
            Get
                Return GetFieldShort(Me(dtIMP_035.QuoAmmoSosp_CalcColumn), dtIMP_035.QuoAmmoSosp_CalcColumn.ColumnName)
            End Get
            Set(Value As Int16)
                SetField(Me(dtIMP_035.QuoAmmoSosp_CalcColumn), Value, dtIMP_035.QuoAmmoSosp_CalcColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This is a separate column from QuoAmmoSosp_Calc. It is Decimal and has the same
        ''' sign-flag overload as the other amounts.
        ''' </summary>
        Public Property QuoAmmoSosp() As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_035.QuoAmmoSospColumn), dtIMP_035.QuoAmmoSospColumn.ColumnName, False)
            End Get
            Set(Value As Decimal)
                SetField(Me(dtIMP_035.QuoAmmoSospColumn), Value, dtIMP_035.QuoAmmoSospColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property QuoAmmoSosp(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_035.QuoAmmoSospColumn), dtIMP_035.QuoAmmoSospColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The Sys_ fields are read with no sign flag and have no flagged overload.
        ''' </summary>
        Public Property Sys_NumArc() As String
            Get
                Return GetFieldString(Me(dtIMP_035.Sys_NumArcColumn), dtIMP_035.Sys_NumArcColumn.ColumnName)
            End Get
            Set(Value As String)
                SetField(Me(dtIMP_035.Sys_NumArcColumn), Value, dtIMP_035.Sys_NumArcColumn.ColumnName)
            End Set
        End Property

        Public Property Sys_Identity() As Int32
            Get
                Return GetFieldInt(Me(dtIMP_035.Sys_IdentityColumn), dtIMP_035.Sys_IdentityColumn.ColumnName)
            End Get
            Set(Value As Int32)
                SetField(Me(dtIMP_035.Sys_IdentityColumn), Value, dtIMP_035.Sys_IdentityColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Sys_NumDic has bridator own setter here, independent of _IMP_001RowParent. Setting the
        ''' parent row through the relation can also change the key columns that the relation
        ''' links.
        ''' </summary>
        Public Property Sys_NumDic() As Int32
            Get
                Return GetFieldInt(Me(dtIMP_035.Sys_NumDicColumn), dtIMP_035.Sys_NumDicColumn.ColumnName)
            End Get
            Set(Value As Int32)
                SetField(Me(dtIMP_035.Sys_NumDicColumn), Value, dtIMP_035.Sys_NumDicColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Both the getter and the setter look up the relation by the same name, which must
        ''' match the relation registered in the dataset. The getter returns Nothing when no
        ''' parent row matches this row's key.
        ''' </summary>
        Public Property _IMP_001RowParent() As _IMP_001Row
            Get
                ' The relation is looked up by name on each call rather than held in a field,
                ' so a rename has to be made both here and where the relation is created.
                Return CType(GetParentRow(Table.ParentRelations("IMP_001IMP_035")), _IMP_001Row)
            End Get
            Set(Value As _IMP_001Row)
                SetParentRow(Value, Table.ParentRelations("IMP_001IMP_035"))
            End Set
        End Property

    End Class

    <System.Diagnostics.DebuggerStepThrough()>
    Partial Public Class _IMP_044DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' These fields are set only by InitVars. With DebuggerStepThrough on the class, the
        ''' debugger steps over bridator members instead of into them.
        ''' </summary>
        Private dcFLAG As DataColumn
        Private dcDatVar As DataColumn
        Private dcOraVar As DataColumn
        Private dcFlagEdit As DataColumn
        Private dcChiavePadre As DataColumn
        Private dcChiaveCustom As DataColumn
        Private dcPlusvAut_daAltA_c1 As DataColumn
        Private dcPlusvAut_daAltA_c2 As DataColumn
        Private dcPlusvRamoAz_c1 As DataColumn
        Private dcPlusvNoRateizz_c1 As DataColumn
        Private dcPlusvNoRateizz_c2 As DataColumn
        Private dcContrNoRateizz As DataColumn
        Private dcContrAut_daAltA As DataColumn
        Private dcCompAmmArt95c5 As DataColumn
        Private dcCompNoSoci As DataColumn
        Private dcCompProf As DataColumn
        Private dcCompCoCoCo As DataColumn
        Private dcSpesePiuEs As DataColumn
        Private dcSpManutComp As DataColumn
        Private dcPlusvRat_c1 As DataColumn
        Private dcPlusvRat_c2 As DataColumn
        Private dcQuotaPlusv_c1 As DataColumn
        Private dcQuotaPlusv_c2 As DataColumn
        Private dcContrRat_c1 As DataColumn
        Private dcQuotaContr_c2 As DataColumn
        Private dcForzaQuadro As DataColumn
        Private dcCalc_G As DataColumn
        Private dcRicArt85_c2 As DataColumn
        Private dcAltriRicavi As DataColumn
        Private dcEsistInizialiArt92 As DataColumn
        Private dcEsistInizialiArt93 As DataColumn
        Private dcCostiMatPrime As DataColumn
        Private dcSpeRappDed100 As DataColumn
        Private dcSpeDedParziale As DataColumn
        Private dcSpeDedParziale75 As DataColumn
        Private dcRicGestCaratt As DataColumn
        Private dcRapprLimDed As DataColumn
        Private dcSpeAlb As DataColumn
        Private dcSpeAlbDed As DataColumn
        Private dcRegForfSucc As DataColumn
        Private dcSpPubblicita As DataColumn
        Private dcCompPosDivAltAPF As DataColumn
        Private dcCompNegDivAltAPF As DataColumn
        Private dcCausaEsclStudi As DataColumn
        Private dcSys_NumArc As DataColumn
        Private dcSys_Identity As DataColumn
        Private dcSys_NumDic As DataColumn

        ''' <summary>
        ''' The base class receives the fixed table name before InitClass runs, so columns are
        ''' created on a table that already has bridator name.
        ''' </summary>
        Friend Sub New()
            MyBase.New("IMP_044")
            Me.InitClass()
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            ' The update order and the database settings are fixed per table. Both
            ' constructors assign the same values.
            Me.OrdineAggiornamento = 4
            Me.ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' Only the name of the given table is passed on. This constructor does not call
        ''' InitClass and does not copy the table's columns or rows.
        ''' </summary>
        Friend Sub New(table As DataTable)
            MyBase.New(table.TableName)
            ' These settings repeat those of the parameterless constructor. Any change to the
            ' database name, year, update order or namespace has to be made in both
            ' constructors.
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 4
            Me.ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' Each column is found by bridator name in Columns. A column that is missing from the table
        ''' leaves bridator field Nothing, and nothing fails until that field is used. For this
        ''' reason InitVars must run after the columns exist.
        ''' </summary>
        Friend Sub InitVars()
            dcFLAG = Columns("FLAG")
            dcDatVar = Columns("DatVar")
            dcOraVar = Columns("OraVar")
            dcFlagEdit = Columns("FlagEdit")
            ' ChiavePadre and ChiaveCustom are bound like any other column here. No key or
            ' relation is set up in InitVars.
            dcChiavePadre = Columns("ChiavePadre")
            dcChiaveCustom = Columns("ChiaveCustom")
            dcPlusvAut_daAltA_c1 = Columns("PlusvAut_daAltA_c1")
            dcPlusvAut_daAltA_c2 = Columns("PlusvAut_daAltA_c2")
            dcPlusvRamoAz_c1 = Columns("PlusvRamoAz_c1")
            dcPlusvNoRateizz_c1 = Columns("PlusvNoRateizz_c1")
            dcPlusvNoRateizz_c2 = Columns("PlusvNoRateizz_c2")
            dcContrNoRateizz = Columns("ContrNoRateizz")
            dcContrAut_daAltA = Columns("ContrAut_daAltA")
            dcCompAmmArt95c5 = Columns("CompAmmArt95c5")
            dcCompNoSoci = Columns("CompNoSoci")
            dcCompProf = Columns("CompProf")
            dcCompCoCoCo = Columns("CompCoCoCo")
            dcSpesePiuEs = Columns("SpesePiuEs")
            dcSpManutComp = Columns("SpManutComp")
            dcPlusvRat_c1 = Columns("PlusvRat_c1")
            dcPlusvRat_c2 = Columns("PlusvRat_c2")
            dcQuotaPlusv_c1 = Columns("QuotaPlusv_c1")
            dcQuotaPlusv_c2 = Columns("QuotaPlusv_c2")
            dcContrRat_c1 = Columns("ContrRat_c1")
            dcQuotaContr_c2 = Columns("QuotaContr_c2")
            dcForzaQuadro = Columns("ForzaQuadro")
            ' Calc_G and ForzaQuadro are looked up in the same way as the amount columns.
            ' Their order in this method does not affect the lookup, because each name is
            ' resolved on bridator own.
            dcCalc_G = Columns("Calc_G")
            dcRicArt85_c2 = Columns("RicArt85_c2")
            dcAltriRicavi = Columns("AltriRicavi")
            dcEsistInizialiArt92 = Columns("EsistInizialiArt92")
            dcEsistInizialiArt93 = Columns("EsistInizialiArt93")
            dcCostiMatPrime = Columns("CostiMatPrime")
            dcSpeRappDed100 = Columns("SpeRappDed100")
            dcSpeDedParziale = Columns("SpeDedParziale")
            dcSpeDedParziale75 = Columns("SpeDedParziale75")
            dcRicGestCaratt = Columns("RicGestCaratt")
            dcRapprLimDed = Columns("RapprLimDed")
            dcSpeAlb = Columns("SpeAlb")
            dcSpeAlbDed = Columns("SpeAlbDed")
            dcRegForfSucc = Columns("RegForfSucc")
            dcSpPubblicita = Columns("SpPubblicita")
            dcCompPosDivAltAPF = Columns("CompPosDivAltAPF")
            dcCompNegDivAltAPF = Columns("CompNegDivAltAPF")
            dcCausaEsclStudi = Columns("CausaEsclStudi")
            ' The Sys_ columns are bound last, but only the name matters for lookup, so their
            ' position in the table does not need to match.
            dcSys_NumArc = Columns("Sys_NumArc")
            dcSys_Identity = Columns("Sys_Identity")
            dcSys_NumDic = Columns("Sys_NumDic")
        End Sub

    End Class

End Class
