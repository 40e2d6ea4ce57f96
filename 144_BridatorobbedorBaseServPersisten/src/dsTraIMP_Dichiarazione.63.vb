Partial Public Class dsTraIMP_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _IMP_088Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase


        ''' <summary>
        ''' This property sets the pattern every property below repeats: read the raw cell, convert
        ''' it with the base-row helper, then assign the cell back. If the pattern changes here but
        ''' not in the others, the properties will treat the same stored value differently.
        ''' </summary>
        Public Property C_RivCiv() As String
            Get
                ' The cell is held as Object because casting DBNull.Value straight to String
                ' throws InvalidCastException. The helper gets the raw value and decides what a
                ' null cell becomes.
                Dim objField As Object = Me(dtIMP_088.C_RivCivColumn)
                Dim strValue As String = GetFieldString(objField, dtIMP_088.C_RivCivColumn.ColumnName)
                ' The getter assigns the cell back after conversion, so the row stores whatever
                ' objField holds once the helper returns. Since this is a DataRow assignment, even
                ' a plain read raises the table's ColumnChanging and ColumnChanged events.
                ' Handlers on those events run on every property read, not only on writes.
                Me(dtIMP_088.C_RivCivColumn) = objField
                Return strValue
            End Get
            Set(ByVal Value As String)
                ' The current cell is read first and passed to SetField in objField. The stored
                ' result is whatever objField holds when SetField returns. Value reaches the row
                ' through that variable only, not through a return value.
                Dim objField As Object = Me(dtIMP_088.C_RivCivColumn)
                SetField(objField, Value, dtIMP_088.C_RivCivColumn.ColumnName)
                ' This is the only statement in the setter that assigns to the row. Without it the
                ' cell keeps bridator earlier content, whatever SetField computed.
                Me(dtIMP_088.C_RivCivColumn) = objField
            End Set
        End Property
        Public Property C_FG() As String
            Get
                Dim objField As Object = Me(dtIMP_088.C_FGColumn)
                Dim strValue As String = GetFieldString(objField, dtIMP_088.C_FGColumn.ColumnName)
                Me(dtIMP_088.C_FGColumn) = objField
                Return strValue
            End Get
            Set(ByVal Value As String)
                Dim objField As Object = Me(dtIMP_088.C_FGColumn)
                SetField(objField, Value, dtIMP_088.C_FGColumn.ColumnName)
                Me(dtIMP_088.C_FGColumn) = objField
            End Set
        End Property
        Public Property C_IrapUni() As String
            Get
                Dim objField As Object = Me(dtIMP_088.C_IrapUniColumn)
                Dim strValue As String = GetFieldString(objField, dtIMP_088.C_IrapUniColumn.ColumnName)
                Me(dtIMP_088.C_IrapUniColumn) = objField
                Return strValue
            End Get
            Set(ByVal Value As String)
                Dim objField As Object = Me(dtIMP_088.C_IrapUniColumn)
                SetField(objField, Value, dtIMP_088.C_IrapUniColumn.ColumnName)
                Me(dtIMP_088.C_IrapUniColumn) = objField
            End Set
        End Property
        Public Property C_ACE() As String
            Get
                Dim objField As Object = Me(dtIMP_088.C_ACEColumn)
                Dim strValue As String = GetFieldString(objField, dtIMP_088.C_ACEColumn.ColumnName)
                Me(dtIMP_088.C_ACEColumn) = objField
                Return strValue
            End Get
            Set(ByVal Value As String)
                Dim objField As Object = Me(dtIMP_088.C_ACEColumn)
                SetField(objField, Value, dtIMP_088.C_ACEColumn.ColumnName)
                Me(dtIMP_088.C_ACEColumn) = objField
            End Set
        End Property
        Public Property C_AltroRS() As String
            Get
                Dim objField As Object = Me(dtIMP_088.C_AltroRSColumn)
                Dim strValue As String = GetFieldString(objField, dtIMP_088.C_AltroRSColumn.ColumnName)
                Me(dtIMP_088.C_AltroRSColumn) = objField
                Return strValue
            End Get
            Set(ByVal Value As String)
                Dim objField As Object = Me(dtIMP_088.C_AltroRSColumn)
                SetField(objField, Value, dtIMP_088.C_AltroRSColumn.ColumnName)
                Me(dtIMP_088.C_AltroRSColumn) = objField
            End Set
        End Property

        ''' <summary>
        ''' TipoStampa and DisplaySt are plain strings here. This class checks them against no set
        ''' of allowed values, so the text a caller assigns is stored as SetField leaves it.
        ''' </summary>
        Public Property TipoStampa() As String
            Get
                Dim objField As Object = Me(dtIMP_088.TipoStampaColumn)
                Dim strValue As String = GetFieldString(objField, dtIMP_088.TipoStampaColumn.ColumnName)
                Me(dtIMP_088.TipoStampaColumn) = objField
                Return strValue
            End Get
            Set(ByVal Value As String)
                Dim objField As Object = Me(dtIMP_088.TipoStampaColumn)
                SetField(objField, Value, dtIMP_088.TipoStampaColumn.ColumnName)
                Me(dtIMP_088.TipoStampaColumn) = objField
            End Set
        End Property
        Public Property DisplaySt() As String
            Get
                Dim objField As Object = Me(dtIMP_088.DisplayStColumn)
                Dim strValue As String = GetFieldString(objField, dtIMP_088.DisplayStColumn.ColumnName)
                Me(dtIMP_088.DisplayStColumn) = objField
                Return strValue
            End Get
            Set(ByVal Value As String)
                Dim objField As Object = Me(dtIMP_088.DisplayStColumn)
                SetField(objField, Value, dtIMP_088.DisplayStColumn.ColumnName)
                Me(dtIMP_088.DisplayStColumn) = objField
            End Set
        End Property
        ''' <summary>
        ''' Messaggi is the only Short column in this row. The getter converts with GetFieldShort
        ''' instead of GetFieldString, so a null or non-numeric cell is resolved there. The setter
        ''' passes Value as Short with no conversion here.
        ''' </summary>
        Public Property Messaggi() As Short
            Get
                Dim objField As Object = Me(dtIMP_088.MessaggiColumn)
                ' The result is limited to the Short range, -32768 to 32767. Any narrowing from a
                ' wider stored number happens inside GetFieldShort.
                Dim intValue As Short = GetFieldShort(objField, dtIMP_088.MessaggiColumn.ColumnName)
                Me(dtIMP_088.MessaggiColumn) = objField
                Return intValue
            End Get
            Set(ByVal Value As Short)
                Dim objField As Object = Me(dtIMP_088.MessaggiColumn)
                SetField(objField, Value, dtIMP_088.MessaggiColumn.ColumnName)
                Me(dtIMP_088.MessaggiColumn) = objField
            End Set
        End Property
        Public Property EseguiMes() As String
            Get
                Dim objField As Object = Me(dtIMP_088.EseguiMesColumn)
                Dim strValue As String = GetFieldString(objField, dtIMP_088.EseguiMesColumn.ColumnName)
                Me(dtIMP_088.EseguiMesColumn) = objField
                Return strValue
            End Get
            Set(ByVal Value As String)
                Dim objField As Object = Me(dtIMP_088.EseguiMesColumn)
                SetField(objField, Value, dtIMP_088.EseguiMesColumn.ColumnName)
                Me(dtIMP_088.EseguiMesColumn) = objField
            End Set
        End Property
        ''' <summary>
        ''' The IRES and IRAP grouping codes are separate columns. Setting one never updates the
        ''' other, so a caller that changes both must set both.
        ''' </summary>
        Public Property CodTabRacc_Ires() As String
            Get
                Dim objField As Object = Me(dtIMP_088.CodTabRacc_IresColumn)
                Dim strValue As String = GetFieldString(objField, dtIMP_088.CodTabRacc_IresColumn.ColumnName)
                Me(dtIMP_088.CodTabRacc_IresColumn) = objField
                Return strValue
            End Get
            Set(ByVal Value As String)
                Dim objField As Object = Me(dtIMP_088.CodTabRacc_IresColumn)
                SetField(objField, Value, dtIMP_088.CodTabRacc_IresColumn.ColumnName)
                Me(dtIMP_088.CodTabRacc_IresColumn) = objField
            End Set
        End Property
        Public Property CodTabRacc_Irap() As String
            Get
                Dim objField As Object = Me(dtIMP_088.CodTabRacc_IrapColumn)
                Dim strValue As String = GetFieldString(objField, dtIMP_088.CodTabRacc_IrapColumn.ColumnName)
                Me(dtIMP_088.CodTabRacc_IrapColumn) = objField
                Return strValue
            End Get
            Set(ByVal Value As String)
                Dim objField As Object = Me(dtIMP_088.CodTabRacc_IrapColumn)
                SetField(objField, Value, dtIMP_088.CodTabRacc_IrapColumn.ColumnName)
                Me(dtIMP_088.CodTabRacc_IrapColumn) = objField
            End Set
        End Property

        Public Property BlackOut() As String
            Get
                Dim objField As Object = Me(dtIMP_088.BlackOutColumn)
                Dim strValue As String = GetFieldString(objField, dtIMP_088.BlackOutColumn.ColumnName)
                Me(dtIMP_088.BlackOutColumn) = objField
                Return strValue
            End Get
            Set(ByVal Value As String)
                Dim objField As Object = Me(dtIMP_088.BlackOutColumn)
                SetField(objField, Value, dtIMP_088.BlackOutColumn.ColumnName)
                Me(dtIMP_088.BlackOutColumn) = objField
            End Set
        End Property
        ''' <summary>
        ''' Each checklist item is stored as three independent string columns: Yes, No and UnNec.
        ''' This class does not keep them mutually exclusive, because setting one leaves bridator two
        ''' siblings unchanged. A caller that switches an answer must clear the other two itself, or
        ''' the row can hold more than one answer at once.
        ''' </summary>
        Public Property ChkLst_ExpSc1NYes() As String
            Get
                Dim objField As Object = Me(dtIMP_088.ChkLst_ExpSc1NYesColumn)
                Dim strValue As String = GetFieldString(objField, dtIMP_088.ChkLst_ExpSc1NYesColumn.ColumnName)
                Me(dtIMP_088.ChkLst_ExpSc1NYesColumn) = objField
                Return strValue
            End Get
            Set(ByVal Value As String)
                Dim objField As Object = Me(dtIMP_088.ChkLst_ExpSc1NYesColumn)
                SetField(objField, Value, dtIMP_088.ChkLst_ExpSc1NYesColumn.ColumnName)
                Me(dtIMP_088.ChkLst_ExpSc1NYesColumn) = objField
            End Set
        End Property
        Public Property ChkLst_ExpSc1NNo() As String
            Get
                Dim objField As Object = Me(dtIMP_088.ChkLst_ExpSc1NNoColumn)
                Dim strValue As String = GetFieldString(objField, dtIMP_088.ChkLst_ExpSc1NNoColumn.ColumnName)
                Me(dtIMP_088.ChkLst_ExpSc1NNoColumn) = objField
                Return strValue
            End Get
            Set(ByVal Value As String)
                Dim objField As Object = Me(dtIMP_088.ChkLst_ExpSc1NNoColumn)
                SetField(objField, Value, dtIMP_088.ChkLst_ExpSc1NNoColumn.ColumnName)
                Me(dtIMP_088.ChkLst_ExpSc1NNoColumn) = objField
            End Set
        End Property
        Public Property ChkLst_ExpSc1NUnNec() As String
            Get
                Dim objField As Object = Me(dtIMP_088.ChkLst_ExpSc1NUnNecColumn)
                Dim strValue As String = GetFieldString(objField, dtIMP_088.ChkLst_ExpSc1NUnNecColumn.ColumnName)
                Me(dtIMP_088.ChkLst_ExpSc1NUnNecColumn) = objField
                Return strValue
            End Get
            Set(ByVal Value As String)
                Dim objField As Object = Me(dtIMP_088.ChkLst_ExpSc1NUnNecColumn)
                SetField(objField, Value, dtIMP_088.ChkLst_ExpSc1NUnNecColumn.ColumnName)
                Me(dtIMP_088.ChkLst_ExpSc1NUnNecColumn) = objField
            End Set
        End Property
        ''' <summary>
        ''' The date for this item is stored as text. Nothing here parses or validates it, so the
        ''' format is whatever the caller writes. Setting the ChkLst_ExpSc1N flags does not stamp
        ''' this field or the time field below.
        ''' </summary>
        Public Property Var_DataExpSc1N() As String
            Get
                Dim objField As Object = Me(dtIMP_088.Var_DataExpSc1NColumn)
                Dim strValue As String = GetFieldString(objField, dtIMP_088.Var_DataExpSc1NColumn.ColumnName)
                Me(dtIMP_088.Var_DataExpSc1NColumn) = objField
                Return strValue
            End Get
            Set(ByVal Value As String)
                Dim objField As Object = Me(dtIMP_088.Var_DataExpSc1NColumn)
                SetField(objField, Value, dtIMP_088.Var_DataExpSc1NColumn.ColumnName)
                Me(dtIMP_088.Var_DataExpSc1NColumn) = objField
            End Set
        End Property
        ''' <summary>
        ''' The time is kept in a separate text column from the date. The two are read and written
        ''' independently, so keeping the pair consistent is up to the caller.
        ''' </summary>
        Public Property Var_OraExpSc1N() As String
            Get
                Dim objField As Object = Me(dtIMP_088.Var_OraExpSc1NColumn)
                Dim strValue As String = GetFieldString(objField, dtIMP_088.Var_OraExpSc1NColumn.ColumnName)
                Me(dtIMP_088.Var_OraExpSc1NColumn) = objField
                Return strValue
            End Get
            Set(ByVal Value As String)
                Dim objField As Object = Me(dtIMP_088.Var_OraExpSc1NColumn)
                SetField(objField, Value, dtIMP_088.Var_OraExpSc1NColumn.ColumnName)
                Me(dtIMP_088.Var_OraExpSc1NColumn) = objField
            End Set
        End Property
        Public Property ChkLst_OpzFroYes() As String
            Get
                Dim objField As Object = Me(dtIMP_088.ChkLst_OpzFroYesColumn)
                Dim strValue As String = GetFieldString(objField, dtIMP_088.ChkLst_OpzFroYesColumn.ColumnName)
                Me(dtIMP_088.ChkLst_OpzFroYesColumn) = objField
                Return strValue
            End Get
            Set(ByVal Value As String)
                Dim objField As Object = Me(dtIMP_088.ChkLst_OpzFroYesColumn)
                SetField(objField, Value, dtIMP_088.ChkLst_OpzFroYesColumn.ColumnName)
                Me(dtIMP_088.ChkLst_OpzFroYesColumn) = objField
            End Set
        End Property
        Public Property ChkLst_OpzFroNo() As String
            Get
                Dim objField As Object = Me(dtIMP_088.ChkLst_OpzFroNoColumn)
                Dim strValue As String = GetFieldString(objField, dtIMP_088.ChkLst_OpzFroNoColumn.ColumnName)
                Me(dtIMP_088.ChkLst_OpzFroNoColumn) = objField
                Return strValue
            End Get
            Set(ByVal Value As String)
                Dim objField As Object = Me(dtIMP_088.ChkLst_OpzFroNoColumn)
                SetField(objField, Value, dtIMP_088.ChkLst_OpzFroNoColumn.ColumnName)
                Me(dtIMP_088.ChkLst_OpzFroNoColumn) = objField
            End Set
        End Property
        Public Property ChkLst_OpzFroUnNec() As String
            Get
                Dim objField As Object = Me(dtIMP_088.ChkLst_OpzFroUnNecColumn)
                Dim strValue As String = GetFieldString(objField, dtIMP_088.ChkLst_OpzFroUnNecColumn.ColumnName)
                Me(dtIMP_088.ChkLst_OpzFroUnNecColumn) = objField
                Return strValue
            End Get
            Set(ByVal Value As String)
                Dim objField As Object = Me(dtIMP_088.ChkLst_OpzFroUnNecColumn)
                SetField(objField, Value, dtIMP_088.ChkLst_OpzFroUnNecColumn.ColumnName)
                Me(dtIMP_088.ChkLst_OpzFroUnNecColumn) = objField
            End Set
        End Property
        Public Property ChkLst_SocNoOpYes() As String
            Get
                Dim objField As Object = Me(dtIMP_088.ChkLst_SocNoOpYesColumn)
                Dim strValue As String = GetFieldString(objField, dtIMP_088.ChkLst_SocNoOpYesColumn.ColumnName)
                Me(dtIMP_088.ChkLst_SocNoOpYesColumn) = objField
                Return strValue
            End Get
            Set(ByVal Value As String)
                Dim objField As Object = Me(dtIMP_088.ChkLst_SocNoOpYesColumn)
                SetField(objField, Value, dtIMP_088.ChkLst_SocNoOpYesColumn.ColumnName)
                Me(dtIMP_088.ChkLst_SocNoOpYesColumn) = objField
            End Set
        End Property
        Public Property ChkLst_SocNoOpNo() As String
            Get
                Dim objField As Object = Me(dtIMP_088.ChkLst_SocNoOpNoColumn)
                Dim strValue As String = GetFieldString(objField, dtIMP_088.ChkLst_SocNoOpNoColumn.ColumnName)
                Me(dtIMP_088.ChkLst_SocNoOpNoColumn) = objField
                Return strValue
            End Get
            Set(ByVal Value As String)
                Dim objField As Object = Me(dtIMP_088.ChkLst_SocNoOpNoColumn)
                SetField(objField, Value, dtIMP_088.ChkLst_SocNoOpNoColumn.ColumnName)
                Me(dtIMP_088.ChkLst_SocNoOpNoColumn) = objField
            End Set
        End Property
        Public Property ChkLst_SocNoOpUnNec() As String
            Get
                Dim objField As Object = Me(dtIMP_088.ChkLst_SocNoOpUnNecColumn)
                Dim strValue As String = GetFieldString(objField, dtIMP_088.ChkLst_SocNoOpUnNecColumn.ColumnName)
                Me(dtIMP_088.ChkLst_SocNoOpUnNecColumn) = objField
                Return strValue
            End Get
            Set(ByVal Value As String)
                Dim objField As Object = Me(dtIMP_088.ChkLst_SocNoOpUnNecColumn)
                SetField(objField, Value, dtIMP_088.ChkLst_SocNoOpUnNecColumn.ColumnName)
                Me(dtIMP_088.ChkLst_SocNoOpUnNecColumn) = objField
            End Set
        End Property
        Public Property ChkLst_IntPassYes() As String
            Get
                Dim objField As Object = Me(dtIMP_088.ChkLst_IntPassYesColumn)
                Dim strValue As String = GetFieldString(objField, dtIMP_088.ChkLst_IntPassYesColumn.ColumnName)
                Me(dtIMP_088.ChkLst_IntPassYesColumn) = objField
                Return strValue
            End Get
            Set(ByVal Value As String)
                Dim objField As Object = Me(dtIMP_088.ChkLst_IntPassYesColumn)
                SetField(objField, Value, dtIMP_088.ChkLst_IntPassYesColumn.ColumnName)
                Me(dtIMP_088.ChkLst_IntPassYesColumn) = objField
            End Set
        End Property
        Public Property ChkLst_IntPassNo() As String
            Get
                Dim objField As Object = Me(dtIMP_088.ChkLst_IntPassNoColumn)
                Dim strValue As String = GetFieldString(objField, dtIMP_088.ChkLst_IntPassNoColumn.ColumnName)
                Me(dtIMP_088.ChkLst_IntPassNoColumn) = objField
                Return strValue
            End Get
            Set(ByVal Value As String)
                Dim objField As Object = Me(dtIMP_088.ChkLst_IntPassNoColumn)
                SetField(objField, Value, dtIMP_088.ChkLst_IntPassNoColumn.ColumnName)
                Me(dtIMP_088.ChkLst_IntPassNoColumn) = objField
            End Set
        End Property
        Public Property ChkLst_IntPassUnNec() As String
            Get
                Dim objField As Object = Me(dtIMP_088.ChkLst_IntPassUnNecColumn)
                Dim strValue As String = GetFieldString(objField, dtIMP_088.ChkLst_IntPassUnNecColumn.ColumnName)
                Me(dtIMP_088.ChkLst_IntPassUnNecColumn) = objField
                Return strValue
            End Get
            Set(ByVal Value As String)
                Dim objField As Object = Me(dtIMP_088.ChkLst_IntPassUnNecColumn)
                SetField(objField, Value, dtIMP_088.ChkLst_IntPassUnNecColumn.ColumnName)
                Me(dtIMP_088.ChkLst_IntPassUnNecColumn) = objField
            End Set
        End Property
        Public Property ChkLst_ImpCorrYes() As String
            Get
                Dim objField As Object = Me(dtIMP_088.ChkLst_ImpCorrYesColumn)
                Dim strValue As String = GetFieldString(objField, dtIMP_088.ChkLst_ImpCorrYesColumn.ColumnName)
                Me(dtIMP_088.ChkLst_ImpCorrYesColumn) = objField
                Return strValue
            End Get
            Set(ByVal Value As String)
                Dim objField As Object = Me(dtIMP_088.ChkLst_ImpCorrYesColumn)
                SetField(objField, Value, dtIMP_088.ChkLst_ImpCorrYesColumn.ColumnName)
                Me(dtIMP_088.ChkLst_ImpCorrYesColumn) = objField
            End Set
        End Property
        Public Property ChkLst_ImpCorrNo() As String
            Get
                Dim objField As Object = Me(dtIMP_088.ChkLst_ImpCorrNoColumn)
                Dim strValue As String = GetFieldString(objField, dtIMP_088.ChkLst_ImpCorrNoColumn.ColumnName)
                Me(dtIMP_088.ChkLst_ImpCorrNoColumn) = objField
                Return strValue
            End Get
            Set(ByVal Value As String)
                Dim objField As Object = Me(dtIMP_088.ChkLst_ImpCorrNoColumn)
                SetField(objField, Value, dtIMP_088.ChkLst_ImpCorrNoColumn.ColumnName)
                Me(dtIMP_088.ChkLst_ImpCorrNoColumn) = objField
            End Set
        End Property
        Public Property ChkLst_ImpCorrUnNec() As String
            Get
                Dim objField As Object = Me(dtIMP_088.ChkLst_ImpCorrUnNecColumn)
                Dim strValue As String = GetFieldString(objField, dtIMP_088.ChkLst_ImpCorrUnNecColumn.ColumnName)
                Me(dtIMP_088.ChkLst_ImpCorrUnNecColumn) = objField
                Return strValue
            End Get
            Set(ByVal Value As String)
                Dim objField As Object = Me(dtIMP_088.ChkLst_ImpCorrUnNecColumn)
                SetField(objField, Value, dtIMP_088.ChkLst_ImpCorrUnNecColumn.ColumnName)
                Me(dtIMP_088.ChkLst_ImpCorrUnNecColumn) = objField
            End Set
        End Property
        Public Property ChkLst_PerditeYes() As String
            Get
                Dim objField As Object = Me(dtIMP_088.ChkLst_PerditeYesColumn)
                Dim strValue As String = GetFieldString(objField, dtIMP_088.ChkLst_PerditeYesColumn.ColumnName)
                Me(dtIMP_088.ChkLst_PerditeYesColumn) = objField
                Return strValue
            End Get
            Set(ByVal Value As String)
                Dim objField As Object = Me(dtIMP_088.ChkLst_PerditeYesColumn)
                SetField(objField, Value, dtIMP_088.ChkLst_PerditeYesColumn.ColumnName)
                Me(dtIMP_088.ChkLst_PerditeYesColumn) = objField
            End Set
        End Property
        Public Property ChkLst_PerditeNo() As String
            Get
                Dim objField As Object = Me(dtIMP_088.ChkLst_PerditeNoColumn)
                Dim strValue As String = GetFieldString(objField, dtIMP_088.ChkLst_PerditeNoColumn.ColumnName)
                Me(dtIMP_088.ChkLst_PerditeNoColumn) = objField
                Return strValue
            End Get
            Set(ByVal Value As String)
                Dim objField As Object = Me(dtIMP_088.ChkLst_PerditeNoColumn)
                SetField(objField, Value, dtIMP_088.ChkLst_PerditeNoColumn.ColumnName)
                Me(dtIMP_088.ChkLst_PerditeNoColumn) = objField
            End Set
        End Property
        Public Property ChkLst_PerditeUnNec() As String
            Get
                Dim objField As Object = Me(dtIMP_088.ChkLst_PerditeUnNecColumn)
                Dim strValue As String = GetFieldString(objField, dtIMP_088.ChkLst_PerditeUnNecColumn.ColumnName)
                Me(dtIMP_088.ChkLst_PerditeUnNecColumn) = objField
                Return strValue
            End Get
            Set(ByVal Value As String)
                Dim objField As Object = Me(dtIMP_088.ChkLst_PerditeUnNecColumn)
                SetField(objField, Value, dtIMP_088.ChkLst_PerditeUnNecColumn.ColumnName)
                Me(dtIMP_088.ChkLst_PerditeUnNecColumn) = objField
            End Set
        End Property
        Public Property ChkLst_SimIrapYes() As String
            Get
                Dim objField As Object = Me(dtIMP_088.ChkLst_SimIrapYesColumn)
                Dim strValue As String = GetFieldString(objField, dtIMP_088.ChkLst_SimIrapYesColumn.ColumnName)
                Me(dtIMP_088.ChkLst_SimIrapYesColumn) = objField
                Return strValue
            End Get
            Set(ByVal Value As String)
                Dim objField As Object = Me(dtIMP_088.ChkLst_SimIrapYesColumn)
                SetField(objField, Value, dtIMP_088.ChkLst_SimIrapYesColumn.ColumnName)
                Me(dtIMP_088.ChkLst_SimIrapYesColumn) = objField
            End Set
        End Property
        Public Property ChkLst_SimIrapNo() As String
            Get
                Dim objField As Object = Me(dtIMP_088.ChkLst_SimIrapNoColumn)
                Dim strValue As String = GetFieldString(objField, dtIMP_088.ChkLst_SimIrapNoColumn.ColumnName)
                Me(dtIMP_088.ChkLst_SimIrapNoColumn) = objField
                Return strValue
            End Get
            Set(ByVal Value As String)
                Dim objField As Object = Me(dtIMP_088.ChkLst_SimIrapNoColumn)
                SetField(objField, Value, dtIMP_088.ChkLst_SimIrapNoColumn.ColumnName)
                Me(dtIMP_088.ChkLst_SimIrapNoColumn) = objField
            End Set
        End Property

    End Class

End Class
