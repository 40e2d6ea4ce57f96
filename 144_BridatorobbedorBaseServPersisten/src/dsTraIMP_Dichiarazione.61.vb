Option Strict Off
Option Explicit On
Imports Bridator.Framework.Base.Serv_DefBase
Partial Public Class dsTraIMP_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase


    Partial Public Class _IMP_088DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' The column properties return members kept on this table instance, not a lookup by name.
        ''' The row accessors reach their fields through these members, so they must refer to this
        ''' table's own columns.
        ''' </summary>
        Public ReadOnly Property C_QuaRKColumn() As DataColumn
            Get
                Return Me.dcC_QuaRK
            End Get
        End Property

        Public ReadOnly Property C_QuaRUColumn() As DataColumn
            Get
                Return Me.dcC_QuaRU
            End Get
        End Property

        Public ReadOnly Property C_QuaCEColumn() As DataColumn
            Get
                Return Me.dcC_QuaCE
            End Get
        End Property

        Public ReadOnly Property C_QuaRHColumn() As DataColumn
            Get
                Return Me.dcC_QuaRH
            End Get
        End Property

        Public ReadOnly Property C_QuaRLColumn() As DataColumn
            Get
                Return Me.dcC_QuaRL
            End Get
        End Property

        Public ReadOnly Property C_QuaRTColumn() As DataColumn
            Get
                Return Me.dcC_QuaRT
            End Get
        End Property

        Public ReadOnly Property C_QuaRJColumn() As DataColumn
            Get
                Return Me.dcC_QuaRJ
            End Get
        End Property

        Public ReadOnly Property LasRJ_OrdColumn() As DataColumn
            Get
                Return Me.dcLasRJ_Ord
            End Get
        End Property

        Public ReadOnly Property LasRU_OrdColumn() As DataColumn
            Get
                Return Me.dcLasRU_Ord
            End Get
        End Property

        Public ReadOnly Property LasCE_OrdColumn() As DataColumn
            Get
                Return Me.dcLasCE_Ord
            End Get
        End Property

        Public ReadOnly Property LasRH_OrdColumn() As DataColumn
            Get
                Return Me.dcLasRH_Ord
            End Get
        End Property

        Public ReadOnly Property LasRL_OrdColumn() As DataColumn
            Get
                Return Me.dcLasRL_Ord
            End Get
        End Property

        Public ReadOnly Property LasRT_OrdColumn() As DataColumn
            Get
                Return Me.dcLasRT_Ord
            End Get
        End Property

        Public ReadOnly Property NumS_L1Column() As DataColumn
            Get
                Return Me.dcNumS_L1
            End Get
        End Property

        Public ReadOnly Property NumS_L2Column() As DataColumn
            Get
                Return Me.dcNumS_L2
            End Get
        End Property

        Public ReadOnly Property NumS_L4Column() As DataColumn
            Get
                Return Me.dcNumS_L4
            End Get
        End Property

        Public ReadOnly Property ChkLst_PartYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_PartYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_PartNoColumn() As DataColumn
            Get
                Return Me.dcChkLst_PartNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_PartUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_PartUnNec
            End Get
        End Property

        Public ReadOnly Property StatoMessaggiReddColumn() As DataColumn
            Get
                Return Me.dcStatoMessaggiRedd
            End Get
        End Property

        Public ReadOnly Property ChkLst_BilChiusYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_BilChiusYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_BilChiusNoColumn() As DataColumn
            Get
                Return Me.dcChkLst_BilChiusNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_BilChiusUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_BilChiusUnNec
            End Get
        End Property

        Public ReadOnly Property Var_DataBilChiusColumn() As DataColumn
            Get
                Return Me.dcVar_DataBilChius
            End Get
        End Property

        Public ReadOnly Property Var_OraBilChiusColumn() As DataColumn
            Get
                Return Me.dcVar_OraBilChius
            End Get
        End Property

        Public ReadOnly Property DatImpCorrColumn() As DataColumn
            Get
                Return Me.dcDatImpCorr
            End Get
        End Property

        Public ReadOnly Property OraImpCorrColumn() As DataColumn
            Get
                Return Me.dcOraImpCorr
            End Get
        End Property

        Public ReadOnly Property SiglaOpImpCorrColumn() As DataColumn
            Get
                Return Me.dcSiglaOpImpCorr
            End Get
        End Property

        Public ReadOnly Property C_OldQuaTRColumn() As DataColumn
            Get
                Return Me.dcC_OldQuaTR
            End Get
        End Property

        Public ReadOnly Property C_OldQuaRKColumn() As DataColumn
            Get
                Return Me.dcC_OldQuaRK
            End Get
        End Property

        Public ReadOnly Property C_OldQuaRUColumn() As DataColumn
            Get
                Return Me.dcC_OldQuaRU
            End Get
        End Property

        Public ReadOnly Property C_OldQuaCEColumn() As DataColumn
            Get
                Return Me.dcC_OldQuaCE
            End Get
        End Property

        Public ReadOnly Property C_OldQuaRHColumn() As DataColumn
            Get
                Return Me.dcC_OldQuaRH
            End Get
        End Property

        Public ReadOnly Property C_OldQuaRLColumn() As DataColumn
            Get
                Return Me.dcC_OldQuaRL
            End Get
        End Property

        Public ReadOnly Property C_OldQuaRTColumn() As DataColumn
            Get
                Return Me.dcC_OldQuaRT
            End Get
        End Property

        Public ReadOnly Property C_OldQuaRJColumn() As DataColumn
            Get
                Return Me.dcC_OldQuaRJ
            End Get
        End Property

        Public ReadOnly Property StatoMessaggiIMPColumn() As DataColumn
            Get
                Return Me.dcStatoMessaggiIMP
            End Get
        End Property

        Public ReadOnly Property StatoMessaggiANAColumn() As DataColumn
            Get
                Return Me.dcStatoMessaggiANA
            End Get
        End Property

        Public ReadOnly Property StatoMessaggiTERColumn() As DataColumn
            Get
                Return Me.dcStatoMessaggiTER
            End Get
        End Property

        Public ReadOnly Property StatoMessaggiFABColumn() As DataColumn
            Get
                Return Me.dcStatoMessaggiFAB
            End Get
        End Property

        Public ReadOnly Property StatoMessaggiFGColumn() As DataColumn
            Get
                Return Me.dcStatoMessaggiFG
            End Get
        End Property

        Public ReadOnly Property StatoMessaggiPLUColumn() As DataColumn
            Get
                Return Me.dcStatoMessaggiPLU
            End Get
        End Property

        Public ReadOnly Property StatoMessaggiSOPColumn() As DataColumn
            Get
                Return Me.dcStatoMessaggiSOP
            End Get
        End Property

        Public ReadOnly Property StatoMessaggiSPEColumn() As DataColumn
            Get
                Return Me.dcStatoMessaggiSPE
            End Get
        End Property

        Public ReadOnly Property StatoMessaggiSPPColumn() As DataColumn
            Get
                Return Me.dcStatoMessaggiSPP
            End Get
        End Property

        Public ReadOnly Property StatoMessaggiSPSColumn() As DataColumn
            Get
                Return Me.dcStatoMessaggiSPS
            End Get
        End Property

        Public ReadOnly Property StatoMessaggiMANColumn() As DataColumn
            Get
                Return Me.dcStatoMessaggiMAN
            End Get
        End Property

        Public ReadOnly Property StatoMessaggiCONColumn() As DataColumn
            Get
                Return Me.dcStatoMessaggiCON
            End Get
        End Property

        Public ReadOnly Property StatoMessaggiLEAColumn() As DataColumn
            Get
                Return Me.dcStatoMessaggiLEA
            End Get
        End Property

        Public ReadOnly Property StatoMessaggiCAColumn() As DataColumn
            Get
                Return Me.dcStatoMessaggiCA
            End Get
        End Property

        Public ReadOnly Property StatoMessaggiCACColumn() As DataColumn
            Get
                Return Me.dcStatoMessaggiCAC
            End Get
        End Property

        Public ReadOnly Property StatoMessaggiINPColumn() As DataColumn
            Get
                Return Me.dcStatoMessaggiINP
            End Get
        End Property

        Public ReadOnly Property StatoMessaggiICFColumn() As DataColumn
            Get
                Return Me.dcStatoMessaggiICF
            End Get
        End Property

        Public ReadOnly Property StatoMessaggiQUIColumn() As DataColumn
            Get
                Return Me.dcStatoMessaggiQUI
            End Get
        End Property

        Public ReadOnly Property StatoMessaggiCNColumn() As DataColumn
            Get
                Return Me.dcStatoMessaggiCN
            End Get
        End Property

        Public ReadOnly Property StatoMessaggiGENColumn() As DataColumn
            Get
                Return Me.dcStatoMessaggiGEN
            End Get
        End Property

        Public ReadOnly Property StatoMessaggiUTPColumn() As DataColumn
            Get
                Return Me.dcStatoMessaggiUTP
            End Get
        End Property

        Public ReadOnly Property StatoMessaggiPERColumn() As DataColumn
            Get
                Return Me.dcStatoMessaggiPER
            End Get
        End Property

        Public ReadOnly Property StatoMessaggiSOCColumn() As DataColumn
            Get
                Return Me.dcStatoMessaggiSOC
            End Get
        End Property

        Public ReadOnly Property StatoMessaggiRSColumn() As DataColumn
            Get
                Return Me.dcStatoMessaggiRS
            End Get
        End Property

        Public ReadOnly Property StatoMessaggiRIEColumn() As DataColumn
            Get
                Return Me.dcStatoMessaggiRIE
            End Get
        End Property

        Public ReadOnly Property StatoMessaggiRIVColumn() As DataColumn
            Get
                Return Me.dcStatoMessaggiRIV
            End Get
        End Property

        Public ReadOnly Property StatoMessaggiCEColumn() As DataColumn
            Get
                Return Me.dcStatoMessaggiCE
            End Get
        End Property

        Public ReadOnly Property StatoMessaggiRLColumn() As DataColumn
            Get
                Return Me.dcStatoMessaggiRL
            End Get
        End Property

        Public ReadOnly Property StatoMessaggiIRAColumn() As DataColumn
            Get
                Return Me.dcStatoMessaggiIRA
            End Get
        End Property

        Public ReadOnly Property StatoMessaggiRKColumn() As DataColumn
            Get
                Return Me.dcStatoMessaggiRK
            End Get
        End Property

        Public ReadOnly Property StatoMessaggiRJColumn() As DataColumn
            Get
                Return Me.dcStatoMessaggiRJ
            End Get
        End Property

        Public ReadOnly Property StatoMessaggiTRColumn() As DataColumn
            Get
                Return Me.dcStatoMessaggiTR
            End Get
        End Property

        Public ReadOnly Property StatoMessaggiRUColumn() As DataColumn
            Get
                Return Me.dcStatoMessaggiRU
            End Get
        End Property

        Public ReadOnly Property StatoMessaggiRHColumn() As DataColumn
            Get
                Return Me.dcStatoMessaggiRH
            End Get
        End Property

        Public ReadOnly Property StatoMessaggiRTColumn() As DataColumn
            Get
                Return Me.dcStatoMessaggiRT
            End Get
        End Property

        Public ReadOnly Property StatoMessaggiACEColumn() As DataColumn
            Get
                Return Me.dcStatoMessaggiACE
            End Get
        End Property

        Public ReadOnly Property DatVarImpCaFiColumn() As DataColumn
            Get
                Return Me.dcDatVarImpCaFi
            End Get
        End Property

        Public ReadOnly Property OraVarImpCaFiColumn() As DataColumn
            Get
                Return Me.dcOraVarImpCaFi
            End Get
        End Property

        Public ReadOnly Property ChkLst_ImpCaFiYesColumn() As DataColumn
            Get
                Return Me.dcChkLst_ImpCaFiYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_ImpCaFiNoColumn() As DataColumn
            Get
                Return Me.dcChkLst_ImpCaFiNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_ImpCaFiUnNecColumn() As DataColumn
            Get
                Return Me.dcChkLst_ImpCaFiUnNec
            End Get
        End Property

        Public ReadOnly Property ImpCasFiscEseguitoColumn() As DataColumn
            Get
                Return Me.dcImpCasFiscEseguito
            End Get
        End Property

        Public ReadOnly Property DichDaRedditiColumn() As DataColumn
            Get
                Return Me.dcDichDaRedditi
            End Get
        End Property

        Public ReadOnly Property ConsideraVersatoColumn() As DataColumn
            Get
                Return Me.dcConsideraVersato
            End Get
        End Property

        Public ReadOnly Property TipoBilancioColumn() As DataColumn
            Get
                Return Me.dcTipoBilancio
            End Get
        End Property

        Public ReadOnly Property Sys_NumArcColumn() As DataColumn
            Get
                Return Me.dcSys_NumArc
            End Get
        End Property

        Public ReadOnly Property Sys_IdentityColumn() As DataColumn
            Get
                Return Me.dcSys_Identity
            End Get
        End Property

        Public ReadOnly Property Sys_NumDicColumn() As DataColumn
            Get
                Return Me.dcSys_NumDic
            End Get
        End Property

        ''' <summary>
        ''' Rows.Count includes rows marked with Delete until changes are accepted. It excludes rows
        ''' made with New_IMP_088Row that were never added, so it is not a count of live records.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Positions follow the row collection and shift after Remove_IMP_088Row. An index outside
        ''' 0 to Count - 1 throws. The cast holds because NewRowFromBuilder makes every row of this
        ''' table an _IMP_088Row.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As _IMP_088Row
            Get
                Return CType(Me.Rows(index), _IMP_088Row)
            End Get
        End Property

        ''' <summary>
        ''' The base Clone copies the schema without any rows into a new instance of this same type,
        ''' which is why the cast on the next line succeeds.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As _IMP_088DataTable = CType(MyBase.Clone, _IMP_088DataTable)
            ' The copy gets bridator columns from the base clone, so InitVars is called on it only
            ' after that step and before the copy is handed out.
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' The returned row is detached. It has this table's columns but is not in Rows, is not
        ''' counted and is not found by FindByKey until Add_IMP_088Row is called.
        ''' </summary>
        Public Function New_IMP_088Row() As _IMP_088Row
            Return CType(Me.NewRow, _IMP_088Row)
        End Function

        ''' <summary>
        ''' Rows.Remove takes the row out completely instead of marking it Deleted, so a later
        ''' update to storage has nothing to delete for it. To have the removal reach storage, the
        ''' row must be marked with Delete instead.
        ''' </summary>
        Public Sub Remove_IMP_088Row(ByVal row As _IMP_088Row)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Adding throws when the row already belongs to a table. It also throws when bridator
        ''' ChiavePadre, ChiaveCustom and Sys_NumArc match a row already present while constraints
        ''' are enforced, so those fields must be set before this call.
        ''' </summary>
        Public Sub Add_IMP_088Row(ByVal row As _IMP_088Row)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' The enumerator yields each row as Object, in collection order, including rows marked
        ''' Deleted. Reading a field of such a row throws.
        ''' </summary>
        Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function


        ''' <summary>
        ''' Every row this table builds is an _IMP_088Row, whether it comes from NewRow or from
        ''' loading data. The casts in Item, New_IMP_088Row and FindByKey depend on this.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New _IMP_088Row(builder)
        End Function

        ''' <summary>
        ''' DataTable uses this type when it creates arrays of rows, such as the result of Select,
        ''' so those arrays can be cast to _IMP_088Row arrays.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_IMP_088Row)
        End Function

#Region "Find by primary key"
        ''' <summary>
        ''' Rows.Find needs a primary key on the table and throws when none is set. The values must
        ''' follow the key's column order: ChiavePadre, ChiaveCustom, then Sys_NumArc. When no row
        ''' matches, Nothing is returned rather than an exception.
        ''' </summary>
        Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String) As _IMP_088Row
            Return CType(Me.Rows.Find(New Object() {ChiavePadre, ChiaveCustom, Sys_NumArc}), _IMP_088Row)
        End Function

#End Region

    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class _IMP_088Row
        Inherits DataRowBase

        ''' <summary>
        ''' The builder ties the row to bridator table before Me.Table is read on the next lines. Rows
        ''' are expected to come from the table's NewRowFromBuilder, which is what makes the cast
        ''' valid.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.dtIMP_088 = CType(Me.Table, _IMP_088DataTable)
        End Sub

        ''' <summary>
        ''' Every accessor goes through the row indexer with the table's column member. On a row
        ''' marked Deleted, both get and set throw, because the setter also reads the current value
        ''' to pass it to SetField.
        ''' </summary>
        Public Property FLAG() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_088.FLAGColumn), Me.dtIMP_088.FLAGColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_088.FLAGColumn), value, Me.dtIMP_088.FLAGColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Dates and times such as DatVar and OraVar are kept as strings. No parsing or format
        ''' check happens in this class, so callers must agree on the format.
        ''' </summary>
        Public Property DatVar() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_088.DatVarColumn), Me.dtIMP_088.DatVarColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_088.DatVarColumn), value, Me.dtIMP_088.DatVarColumn.ColumnName)
            End Set
        End Property

        Public Property OraVar() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_088.OraVarColumn), Me.dtIMP_088.OraVarColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_088.OraVarColumn), value, Me.dtIMP_088.OraVarColumn.ColumnName)
            End Set
        End Property

        Public Property FlagEdit() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_088.FlagEditColumn), Me.dtIMP_088.FlagEditColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_088.FlagEditColumn), value, Me.dtIMP_088.FlagEditColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' ChiavePadre and ChiaveCustom are two of the three FindByKey values. Changing them on a
        ''' row already in the table changes how that row is found. Giving it the same key as
        ''' another row raises a constraint error while constraints are enforced.
        ''' </summary>
        Public Property ChiavePadre() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_088.ChiavePadreColumn), Me.dtIMP_088.ChiavePadreColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_088.ChiavePadreColumn), value, Me.dtIMP_088.ChiavePadreColumn.ColumnName)
            End Set
        End Property

        Public Property ChiaveCustom() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_088.ChiaveCustomColumn), Me.dtIMP_088.ChiaveCustomColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_088.ChiaveCustomColumn), value, Me.dtIMP_088.ChiaveCustomColumn.ColumnName)
            End Set
        End Property

        Public Property Var_Data() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_088.Var_DataColumn), Me.dtIMP_088.Var_DataColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_088.Var_DataColumn), value, Me.dtIMP_088.Var_DataColumn.ColumnName)
            End Set
        End Property

        Public Property Var_Ora() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_088.Var_OraColumn), Me.dtIMP_088.Var_OraColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_088.Var_OraColumn), value, Me.dtIMP_088.Var_OraColumn.ColumnName)
            End Set
        End Property

        Public Property Var_SiglaOp() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_088.Var_SiglaOpColumn), Me.dtIMP_088.Var_SiglaOpColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_088.Var_SiglaOpColumn), value, Me.dtIMP_088.Var_SiglaOpColumn.ColumnName)
            End Set
        End Property

        Public Property DatCtrl() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_088.DatCtrlColumn), Me.dtIMP_088.DatCtrlColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_088.DatCtrlColumn), value, Me.dtIMP_088.DatCtrlColumn.ColumnName)
            End Set
        End Property

        Public Property OraCtrl() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_088.OraCtrlColumn), Me.dtIMP_088.OraCtrlColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_088.OraCtrlColumn), value, Me.dtIMP_088.OraCtrlColumn.ColumnName)
            End Set
        End Property

        Public Property SiglaOpCtrl() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_088.SiglaOpCtrlColumn), Me.dtIMP_088.SiglaOpCtrlColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_088.SiglaOpCtrlColumn), value, Me.dtIMP_088.SiglaOpCtrlColumn.ColumnName)
            End Set
        End Property

        Public Property PronSta() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_088.PronStaColumn), Me.dtIMP_088.PronStaColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_088.PronStaColumn), value, Me.dtIMP_088.PronStaColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Like every field here, DaCalcolare is exposed as String. Any conversion to a flag or
        ''' number is left to the caller.
        ''' </summary>
        Public Property DaCalcolare() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_088.DaCalcolareColumn), Me.dtIMP_088.DaCalcolareColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_088.DaCalcolareColumn), value, Me.dtIMP_088.DaCalcolareColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The R_ fields are also plain strings. Arithmetic on them needs an explicit conversion by
        ''' the caller, and this class never checks the text for being numeric.
        ''' </summary>
        Public Property R_PlusPatr() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_088.R_PlusPatrColumn), Me.dtIMP_088.R_PlusPatrColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_088.R_PlusPatrColumn), value, Me.dtIMP_088.R_PlusPatrColumn.ColumnName)
            End Set
        End Property

        Public Property R_LeaseBack() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_088.R_LeaseBackColumn), Me.dtIMP_088.R_LeaseBackColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_088.R_LeaseBackColumn), value, Me.dtIMP_088.R_LeaseBackColumn.ColumnName)
            End Set
        End Property

        Public Property R_SoprAtt() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_088.R_SoprAttColumn), Me.dtIMP_088.R_SoprAttColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_088.R_SoprAttColumn), value, Me.dtIMP_088.R_SoprAttColumn.ColumnName)
            End Set
        End Property

        Public Property R_SpeEs() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_088.R_SpeEsColumn), Me.dtIMP_088.R_SpeEsColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_088.R_SpeEsColumn), value, Me.dtIMP_088.R_SpeEsColumn.ColumnName)
            End Set
        End Property

        Public Property R_SpeStu() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_088.R_SpeStuColumn), Me.dtIMP_088.R_SpeStuColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_088.R_SpeStuColumn), value, Me.dtIMP_088.R_SpeStuColumn.ColumnName)
            End Set
        End Property

        Public Property R_Manut() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_088.R_ManutColumn), Me.dtIMP_088.R_ManutColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_088.R_ManutColumn), value, Me.dtIMP_088.R_ManutColumn.ColumnName)
            End Set
        End Property

        Public Property R_ContrLib() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_088.R_ContrLibColumn), Me.dtIMP_088.R_ContrLibColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_088.R_ContrLibColumn), value, Me.dtIMP_088.R_ContrLibColumn.ColumnName)
            End Set
        End Property

    End Class

End Class
