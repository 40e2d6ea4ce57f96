Option Strict Off
Option Explicit On

Partial Public Class dsAnagrafica750
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_001DataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements Global.System.Collections.IEnumerable
        
        Public ReadOnly Property IniPerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIniPer
            End Get
        End Property
        
        Public ReadOnly Property FinPerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcFinPer
            End Get
        End Property
        
        Public ReadOnly Property SimulazioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSimulazione
            End Get
        End Property
        
        Public ReadOnly Property PrgTipoDichCNMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrgTipoDichCNM
            End Get
        End Property
        
        Public ReadOnly Property CodFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodFis
            End Get
        End Property
        
        Public ReadOnly Property ParIvaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcParIva
            End Get
        End Property
        
        Public ReadOnly Property TelefonoSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTelefonoS
            End Get
        End Property
        
        Public ReadOnly Property FaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcFax
            End Get
        End Property
        
        Public ReadOnly Property Denom1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDenom1
            End Get
        End Property
        
        Public ReadOnly Property Denom2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDenom2
            End Get
        End Property
        
        Public ReadOnly Property EMailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEMail
            End Get
        End Property
        
        Public ReadOnly Property MMLegColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMMLeg
            End Get
        End Property
        
        Public ReadOnly Property AALegColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAALeg
            End Get
        End Property
        
        Public ReadOnly Property CodComLegColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComLeg
            End Get
        End Property
        
        Public ReadOnly Property ComLegColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComLeg
            End Get
        End Property
        
        Public ReadOnly Property ProLegColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProLeg
            End Get
        End Property
        
        Public ReadOnly Property IndLegColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIndLeg
            End Get
        End Property
        
        Public ReadOnly Property CapLegColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCapLeg
            End Get
        End Property
        
        Public ReadOnly Property MMFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMMFis
            End Get
        End Property
        
        Public ReadOnly Property AAFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAAFis
            End Get
        End Property
        
        Public ReadOnly Property CodComFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComFis
            End Get
        End Property
        
        Public ReadOnly Property ComFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComFis
            End Get
        End Property
        
        Public ReadOnly Property ProFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProFis
            End Get
        End Property
        
        Public ReadOnly Property IndFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIndFis
            End Get
        End Property
        
        Public ReadOnly Property CapFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCapFis
            End Get
        End Property
        
        Public ReadOnly Property NaturaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNatura
            End Get
        End Property
        
        Public ReadOnly Property SituazColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSituaz
            End Get
        End Property
        
        Public ReadOnly Property FiscFusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiscFus
            End Get
        End Property
        
        Public ReadOnly Property EveNatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEveNat
            End Get
        End Property
        
        Public ReadOnly Property GrandiContrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcGrandiContr
            End Get
        End Property
        
        Public ReadOnly Property CanoneRAIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCanoneRAI
            End Get
        End Property
        
        Public ReadOnly Property CodifColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodif
            End Get
        End Property
        
        Public ReadOnly Property DesAtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDesAt
            End Get
        End Property
        
        Public ReadOnly Property CodAnaRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodAnaR
            End Get
        End Property
        
        Public ReadOnly Property DatVarCarRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatVarCarR
            End Get
        End Property
        
        Public ReadOnly Property OraVarCarRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOraVarCarR
            End Get
        End Property
        
        Public ReadOnly Property DatVarAnaRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatVarAnaR
            End Get
        End Property
        
        Public ReadOnly Property OraVarAnaRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOraVarAnaR
            End Get
        End Property
        
        Public ReadOnly Property CodFisRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodFisR
            End Get
        End Property
        
        Public ReadOnly Property CodAnaSocRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodAnaSocR
            End Get
        End Property
        
        Public ReadOnly Property CodFisSocDic_IRAPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodFisSocDic_IRAP
            End Get
        End Property
        
        Public ReadOnly Property CognomeRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCognomeR
            End Get
        End Property
        
        Public ReadOnly Property NomeRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNomeR
            End Get
        End Property
        
        Public ReadOnly Property SessoRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSessoR
            End Get
        End Property
        
        Public ReadOnly Property DatNasRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatNasR
            End Get
        End Property
        
        Public ReadOnly Property CodComNasRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComNasR
            End Get
        End Property
        
        Public ReadOnly Property ComNasRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComNasR
            End Get
        End Property
        
        Public ReadOnly Property ProNasRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProNasR
            End Get
        End Property
        
        Public ReadOnly Property CodCarRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodCarR
            End Get
        End Property
        
        Public ReadOnly Property DatCarRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatCarR
            End Get
        End Property
        
        Public ReadOnly Property TelefonoRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTelefonoR
            End Get
        End Property
        
        Public ReadOnly Property RifConvColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRifConv
            End Get
        End Property
        
        Public ReadOnly Property NonInviareMailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNonInviareMail
            End Get
        End Property
        
        Public ReadOnly Property MailInviataLaserColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMailInviataLaser
            End Get
        End Property
        
        Public ReadOnly Property MailInviataImpTelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMailInviataImpTel
            End Get
        End Property
        
        Public ReadOnly Property CodReg_IrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodReg_Irap
            End Get
        End Property
        
        Public ReadOnly Property DesReg_IrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDesReg_Irap
            End Get
        End Property
        
        Public ReadOnly Property DatIniProc_IRAPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatIniProc_IRAP
            End Get
        End Property
        
        Public ReadOnly Property DatFinProc_IRAPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatFinProc_IRAP
            End Get
        End Property
        
        Public ReadOnly Property NoTerm_IRAPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNoTerm_IRAP
            End Get
        End Property
        
        Public ReadOnly Property MailInviataIrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMailInviataIrap
            End Get
        End Property
        
        Public ReadOnly Property MailImpTelIrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMailImpTelIrap
            End Get
        End Property
        
        Public ReadOnly Property MailInviataSaldoAccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMailInviataSaldoAcc
            End Get
        End Property
        
        Public ReadOnly Property MailInviataIIAccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMailInviataIIAcc
            End Get
        End Property
        
        Public ReadOnly Property MailInviataCircColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMailInviataCirc
            End Get
        End Property
        
        Public ReadOnly Property MailInviataVersColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMailInviataVers
            End Get
        End Property
        
        Public ReadOnly Property ForzaQuadroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcForzaQuadro
            End Get
        End Property
        
        Public ReadOnly Property CollImmobiliDisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCollImmobiliDis
            End Get
        End Property
        
        Public ReadOnly Property VariazioneCodFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVariazioneCodFis
            End Get
        End Property
        
        Public ReadOnly Property StatoPostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcStatoPost
            End Get
        End Property
        
        Public ReadOnly Property DatEffGiuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatEffGiu
            End Get
        End Property
        
        Public ReadOnly Property DatCarRPrecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatCarRPrec
            End Get
        End Property
        
        Public ReadOnly Property StatoTelDichColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcStatoTelDich
            End Get
        End Property
        
        Public ReadOnly Property StatoTelDichIrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcStatoTelDichIrap
            End Get
        End Property
        
        Public ReadOnly Property ImpresaSocialeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpresaSociale
            End Get
        End Property
        
        Public ReadOnly Property Art32QuaterColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcArt32Quater
            End Get
        End Property
        
        Public ReadOnly Property MailInviataVerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMailInviataVer
            End Get
        End Property
        
        Public ReadOnly Property MailInviataRiepColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMailInviataRiep
            End Get
        End Property
        
        Public ReadOnly Property MailInvVersamentiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMailInvVersamenti
            End Get
        End Property
        
        Public ReadOnly Property CodCafCassFiscColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodCafCassFisc
            End Get
        End Property
        
        Public ReadOnly Property StatoOTPImpTelReddColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcStatoOTPImpTelRedd
            End Get
        End Property
        
        Public ReadOnly Property StatoOTPImpTelIrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcStatoOTPImpTelIrap
            End Get
        End Property
        
        Public ReadOnly Property StatoOTPImpTelRipUtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcStatoOTPImpTelRipUt
            End Get
        End Property
        
        Public ReadOnly Property StatoOTPCreOnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcStatoOTPCreOn
            End Get
        End Property
        
        Public ReadOnly Property DatCesxPartSociColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatCesxPartSoci
            End Get
        End Property
        
        Public ReadOnly Property ImmSeqEseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImmSeqEse
            End Get
        End Property
        
        Public ReadOnly Property Sys_NumArcColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSys_NumArc
            End Get
        End Property
        
        Public ReadOnly Property Sys_IdentityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSys_Identity
            End Get
        End Property
        
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_001Row
            Get
                Return CType(Me.Rows(index),_750_001Row)
            End Get
        End Property
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As _750_001DataTable = CType(MyBase.Clone,_750_001DataTable)
            cln.InitVars
            Return cln
        End Function
        
        Public Function New_750_001Row() As _750_001Row
            Return CType(Me.NewRow,_750_001Row)
        End Function
        
        Public Sub Remove_750_001Row(ByVal row As _750_001Row)
            Me.Rows.Remove(row)
        End Sub
        
        Public Sub Add_750_001Row(ByVal row As _750_001Row)
            Me.Rows.Add(row)
        End Sub
        
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New _750_001Row(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(_750_001Row)
        End Function
        
        Public Function FindByKey(ByVal KeyDic As String, ByVal Sys_NumArc As String) As _750_001Row
            Return CType(Me.Rows.Find(New Object() {KeyDic, Sys_NumArc}),_750_001Row)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.Diagnostics.DebuggerStepThrough()>  _
    Partial Public Class _750_001Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Private dt750_001 As _750_001DataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.dt750_001 = CType(Me.Table,_750_001DataTable)
        End Sub
        
        Public Property FLAG() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.FLAGColumn), Me.dt750_001.FLAGColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_001.FLAGColumn), value, Me.dt750_001.FLAGColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatVar() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.DatVarColumn), Me.dt750_001.DatVarColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_001.DatVarColumn), value, Me.dt750_001.DatVarColumn.ColumnName)
            End Set
        End Property
        
        Public Property OraVar() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.OraVarColumn), Me.dt750_001.OraVarColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_001.OraVarColumn), value, Me.dt750_001.OraVarColumn.ColumnName)
            End Set
        End Property
        
        Public Property FlagEdit() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.FlagEditColumn), Me.dt750_001.FlagEditColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_001.FlagEditColumn), value, Me.dt750_001.FlagEditColumn.ColumnName)
            End Set
        End Property
        
        Public Property KeyDic() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.KeyDicColumn), Me.dt750_001.KeyDicColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_001.KeyDicColumn), value, Me.dt750_001.KeyDicColumn.ColumnName)
            End Set
        End Property
        
        Public Property KeyRagSoc() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.KeyRagSocColumn), Me.dt750_001.KeyRagSocColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_001.KeyRagSocColumn), value, Me.dt750_001.KeyRagSocColumn.ColumnName)
            End Set
        End Property
        
        Public Property KeyCodFis() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.KeyCodFisColumn), Me.dt750_001.KeyCodFisColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_001.KeyCodFisColumn), value, Me.dt750_001.KeyCodFisColumn.ColumnName)
            End Set
        End Property
        
        Public Property SubIns() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.SubInsColumn), Me.dt750_001.SubInsColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_001.SubInsColumn), value, Me.dt750_001.SubInsColumn.ColumnName)
            End Set
        End Property
        
        Public Property C_CodReg() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.C_CodRegColumn), Me.dt750_001.C_CodRegColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_001.C_CodRegColumn), value, Me.dt750_001.C_CodRegColumn.ColumnName)
            End Set
        End Property
        
        Public Property C_CodPro() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.C_CodProColumn), Me.dt750_001.C_CodProColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_001.C_CodProColumn), value, Me.dt750_001.C_CodProColumn.ColumnName)
            End Set
        End Property
        
        Public Property C_CodCom() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.C_CodComColumn), Me.dt750_001.C_CodComColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_001.C_CodComColumn), value, Me.dt750_001.C_CodComColumn.ColumnName)
            End Set
        End Property
        
        Public Property C_CodZon() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.C_CodZonColumn), Me.dt750_001.C_CodZonColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_001.C_CodZonColumn), value, Me.dt750_001.C_CodZonColumn.ColumnName)
            End Set
        End Property
        
        Public Property KEYCAF() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.KEYCAFColumn), Me.dt750_001.KEYCAFColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_001.KEYCAFColumn), value, Me.dt750_001.KEYCAFColumn.ColumnName)
            End Set
        End Property
        
        Public Property PrgForn() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.PrgFornColumn), Me.dt750_001.PrgFornColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_001.PrgFornColumn), value, Me.dt750_001.PrgFornColumn.ColumnName)
            End Set
        End Property
        
        Public Property ScaForn() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.ScaFornColumn), Me.dt750_001.ScaFornColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_001.ScaFornColumn), value, Me.dt750_001.ScaFornColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodAnag() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.CodAnagColumn), Me.dt750_001.CodAnagColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_001.CodAnagColumn), value, Me.dt750_001.CodAnagColumn.ColumnName)
            End Set
        End Property
        
        Public Property TipoDich() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_001.TipoDichColumn), Me.dt750_001.TipoDichColumn.ColumnName)
            End Get
            Set
                If Not "0|1|2|3|4|5".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TipoDich della tabella 750_001", value.ToString))
                Else
                    Me.SetField(Me(Me.dt750_001.TipoDichColumn), value, Me.dt750_001.TipoDichColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property Stato() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.StatoColumn), Me.dt750_001.StatoColumn.ColumnName)
            End Get
            Set
                If Not " |1|2|3|4".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Stato della tabella 750_001", value.ToString))
                Else
                    Me.SetField(Me(Me.dt750_001.StatoColumn), value, Me.dt750_001.StatoColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property TipoDich_IRAP() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_001.TipoDich_IRAPColumn), Me.dt750_001.TipoDich_IRAPColumn.ColumnName)
            End Get
            Set
                If Not "0|1|2|3|4|5".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TipoDich_IRAP della tabella 750_001", value.ToString))
                Else
                    Me.SetField(Me(Me.dt750_001.TipoDich_IRAPColumn), value, Me.dt750_001.TipoDich_IRAPColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property KEYCAF_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.KEYCAF_IRAPColumn), Me.dt750_001.KEYCAF_IRAPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_001.KEYCAF_IRAPColumn), value, Me.dt750_001.KEYCAF_IRAPColumn.ColumnName)
            End Set
        End Property
        
        Public Property PrgForn_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.PrgForn_IRAPColumn), Me.dt750_001.PrgForn_IRAPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_001.PrgForn_IRAPColumn), value, Me.dt750_001.PrgForn_IRAPColumn.ColumnName)
            End Set
        End Property
        
        Public Property ScaForn_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.ScaForn_IRAPColumn), Me.dt750_001.ScaForn_IRAPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_001.ScaForn_IRAPColumn), value, Me.dt750_001.ScaForn_IRAPColumn.ColumnName)
            End Set
        End Property
    End Class
    
End Class
