Partial Public Class ds750_088
  Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

  Partial Public Class _750_088Row
    Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

    ''' <summary>
    ''' Each checklist answer has separate Yes and No columns. Nothing in this row keeps a pair
    ''' exclusive, so setting one never clears the other.
    ''' </summary>
    Public Property ChkLstI_DedIrapNo() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_088.ChkLstI_DedIrapNoColumn), dt750_088.ChkLstI_DedIrapNoColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(dt750_088.ChkLstI_DedIrapNoColumn), Value, dt750_088.ChkLstI_DedIrapNoColumn.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' Stored apart from ChkLstI_RettFiscINo. Both can be set at once, and any exclusivity must be
    ''' enforced by the caller.
    ''' </summary>
    Public Property ChkLstI_RettFiscIYes() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_088.ChkLstI_RettFiscIYesColumn), dt750_088.ChkLstI_RettFiscIYesColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(dt750_088.ChkLstI_RettFiscIYesColumn), Value, dt750_088.ChkLstI_RettFiscIYesColumn.ColumnName)
      End Set
    End Property
    Public Property ChkLstI_RettFiscINo() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_088.ChkLstI_RettFiscINoColumn), dt750_088.ChkLstI_RettFiscINoColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(dt750_088.ChkLstI_RettFiscINoColumn), Value, dt750_088.ChkLstI_RettFiscINoColumn.ColumnName)
      End Set
    End Property
    Public Property ChkLstI_CredEmergYes() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_088.ChkLstI_CredEmergYesColumn), dt750_088.ChkLstI_CredEmergYesColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(dt750_088.ChkLstI_CredEmergYesColumn), Value, dt750_088.ChkLstI_CredEmergYesColumn.ColumnName)
      End Set
    End Property
    Public Property ChkLstI_CredEmergNo() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_088.ChkLstI_CredEmergNoColumn), dt750_088.ChkLstI_CredEmergNoColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(dt750_088.ChkLstI_CredEmergNoColumn), Value, dt750_088.ChkLstI_CredEmergNoColumn.ColumnName)
      End Set
    End Property
    Public Property ChkLstI_CompAnnoYes() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_088.ChkLstI_CompAnnoYesColumn), dt750_088.ChkLstI_CompAnnoYesColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(dt750_088.ChkLstI_CompAnnoYesColumn), Value, dt750_088.ChkLstI_CompAnnoYesColumn.ColumnName)
      End Set
    End Property
    Public Property ChkLstI_CompAnnoNo() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_088.ChkLstI_CompAnnoNoColumn), dt750_088.ChkLstI_CompAnnoNoColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(dt750_088.ChkLstI_CompAnnoNoColumn), Value, dt750_088.ChkLstI_CompAnnoNoColumn.ColumnName)
      End Set
    End Property
    Public Property ChkLstI_ConF24SalYes() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_088.ChkLstI_ConF24SalYesColumn), dt750_088.ChkLstI_ConF24SalYesColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(dt750_088.ChkLstI_ConF24SalYesColumn), Value, dt750_088.ChkLstI_ConF24SalYesColumn.ColumnName)
      End Set
    End Property
    Public Property ChkLstI_ConF24SalNo() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_088.ChkLstI_ConF24SalNoColumn), dt750_088.ChkLstI_ConF24SalNoColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(dt750_088.ChkLstI_ConF24SalNoColumn), Value, dt750_088.ChkLstI_ConF24SalNoColumn.ColumnName)
      End Set
    End Property
    Public Property ChkLstI_ConF24AccYes() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_088.ChkLstI_ConF24AccYesColumn), dt750_088.ChkLstI_ConF24AccYesColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(dt750_088.ChkLstI_ConF24AccYesColumn), Value, dt750_088.ChkLstI_ConF24AccYesColumn.ColumnName)
      End Set
    End Property
    Public Property ChkLstI_ConF24AccNo() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_088.ChkLstI_ConF24AccNoColumn), dt750_088.ChkLstI_ConF24AccNoColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(dt750_088.ChkLstI_ConF24AccNoColumn), Value, dt750_088.ChkLstI_ConF24AccNoColumn.ColumnName)
      End Set
    End Property
    Public Property ChkLstI_ContrPosYes() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_088.ChkLstI_ContrPosYesColumn), dt750_088.ChkLstI_ContrPosYesColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(dt750_088.ChkLstI_ContrPosYesColumn), Value, dt750_088.ChkLstI_ContrPosYesColumn.ColumnName)
      End Set
    End Property
    Public Property ChkLstI_ContrPosNo() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_088.ChkLstI_ContrPosNoColumn), dt750_088.ChkLstI_ContrPosNoColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(dt750_088.ChkLstI_ContrPosNoColumn), Value, dt750_088.ChkLstI_ContrPosNoColumn.ColumnName)
      End Set
    End Property
    Public Property ChkLstI_VistoConYes() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_088.ChkLstI_VistoConYesColumn), dt750_088.ChkLstI_VistoConYesColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(dt750_088.ChkLstI_VistoConYesColumn), Value, dt750_088.ChkLstI_VistoConYesColumn.ColumnName)
      End Set
    End Property
    Public Property ChkLstI_VistoConNo() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_088.ChkLstI_VistoConNoColumn), dt750_088.ChkLstI_VistoConNoColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(dt750_088.ChkLstI_VistoConNoColumn), Value, dt750_088.ChkLstI_VistoConNoColumn.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' The date is held as text and no format is checked here. Callers must write and parse it in a
    ''' consistent layout.
    ''' </summary>
    Public Property DatChkLst_Irap() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_088.DatChkLst_IrapColumn), dt750_088.DatChkLst_IrapColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(dt750_088.DatChkLst_IrapColumn), Value, dt750_088.DatChkLst_IrapColumn.ColumnName)
      End Set
    End Property
    Public Property NoStudiCompG() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_088.NoStudiCompGColumn), dt750_088.NoStudiCompGColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(dt750_088.NoStudiCompGColumn), Value, dt750_088.NoStudiCompGColumn.ColumnName)
      End Set
    End Property
    Public Property NoStudiCompF() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_088.NoStudiCompFColumn), dt750_088.NoStudiCompFColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(dt750_088.NoStudiCompFColumn), Value, dt750_088.NoStudiCompFColumn.ColumnName)
      End Set
    End Property
    Public Property Old_CompDI() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_088.Old_CompDIColumn), dt750_088.Old_CompDIColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(dt750_088.Old_CompDIColumn), Value, dt750_088.Old_CompDIColumn.ColumnName)
      End Set
    End Property
    Public Property Old_CompVO() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_088.Old_CompVOColumn), dt750_088.Old_CompVOColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(dt750_088.Old_CompVOColumn), Value, dt750_088.Old_CompVOColumn.ColumnName)
      End Set
    End Property
    Public Property ProspVerifica() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_088.ProspVerificaColumn), dt750_088.ProspVerificaColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(dt750_088.ProspVerificaColumn), Value, dt750_088.ProspVerificaColumn.ColumnName)
      End Set
    End Property
    Public Property LasRiep() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_088.LasRiepColumn), dt750_088.LasRiepColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(dt750_088.LasRiepColumn), Value, dt750_088.LasRiepColumn.ColumnName)
      End Set
    End Property
    Public Property FromPCH4() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_088.FromPCH4Column), dt750_088.FromPCH4Column.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(dt750_088.FromPCH4Column), Value, dt750_088.FromPCH4Column.ColumnName)
      End Set
    End Property
    Public Property PresTardiva() As Short
      Get
        ' The allowed choices are enforced only on assignment through this property. The getter
        ' returns whatever the column holds, including values loaded from outside.
        Return MyBase.GetFieldShort(Me(dt750_088.PresTardivaColumn), dt750_088.PresTardivaColumn.ColumnName)
      End Get
      Set(ByVal Value As Short)
        ' Only 0, 1 and 2 pass: the check looks for the number's text inside "0|1|2", and no other
        ' Short value has text that appears there. For example, 3 gives "3", 12 gives "12" and -1
        ' gives "-1", and none of these is found.
        If Not "0|1|2".Contains(Value.ToString) Then
          ' A rejected value raises no exception. The setter shows a modal box, waits until the
          ' user closes it, and returns. The column keeps bridator previous value, so the caller cannot
          ' tell from the call itself that nothing was stored.
          MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna PresTardiva della tabella 750_088", Value.ToString))
        Else
          MyBase.SetField(Me(dt750_088.PresTardivaColumn), Value, dt750_088.PresTardivaColumn.ColumnName)
        End If
      End Set
    End Property
    Public Property PresTardiva_Irap() As Short
      Get
        Return MyBase.GetFieldShort(Me(dt750_088.PresTardiva_IrapColumn), dt750_088.PresTardiva_IrapColumn.ColumnName)
      End Get
      Set(ByVal Value As Short)
        ' Uses the same rule as PresTardiva: only 0, 1 and 2 are stored. Any other value, such as
        ' 3, shows the box and leaves the column unchanged.
        If Not "0|1|2".Contains(Value.ToString) Then
          MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna PresTardiva_Irap della tabella 750_088", Value.ToString))
        Else
          ' Runs only when the value is one of the allowed choices.
          MyBase.SetField(Me(dt750_088.PresTardiva_IrapColumn), Value, dt750_088.PresTardiva_IrapColumn.ColumnName)
        End If
      End Set
    End Property
    ''' <summary>
    ''' The date and the time are kept in two separate text columns and are not checked here.
    ''' Updating one without the other leaves the stamp inconsistent.
    ''' </summary>
    Public Property DatVarRXdaF24() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_088.DatVarRXdaF24Column), dt750_088.DatVarRXdaF24Column.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(dt750_088.DatVarRXdaF24Column), Value, dt750_088.DatVarRXdaF24Column.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' Pairs with DatVarRXdaF24. Write both together so the stamp refers to a single moment.
    ''' </summary>
    Public Property OraVarRXdaF24() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_088.OraVarRXdaF24Column), dt750_088.OraVarRXdaF24Column.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(dt750_088.OraVarRXdaF24Column), Value, dt750_088.OraVarRXdaF24Column.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' Any Short is accepted, negative values included. The type limits the count to the range
    ''' -32768 to 32767.
    ''' </summary>
    Public Property NumS_RighiS45() As Short
      Get
        Return MyBase.GetFieldShort(Me(dt750_088.NumS_RighiS45Column), dt750_088.NumS_RighiS45Column.ColumnName)
      End Get
      Set(ByVal Value As Short)
        MyBase.SetField(Me(dt750_088.NumS_RighiS45Column), Value, dt750_088.NumS_RighiS45Column.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' Unlike PresTardiva, this flag has no allowed-value check, so any Short is stored as given.
    ''' </summary>
    Public Property FlagEsoneroVistoConf() As Short
      Get
        Return MyBase.GetFieldShort(Me(dt750_088.FlagEsoneroVistoConfColumn), dt750_088.FlagEsoneroVistoConfColumn.ColumnName)
      End Get
      Set(ByVal Value As Short)
        MyBase.SetField(Me(dt750_088.FlagEsoneroVistoConfColumn), Value, dt750_088.FlagEsoneroVistoConfColumn.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' The message-status columns accept any Short without validation. A value from outside the
    ''' expected set is stored as given.
    ''' </summary>
    Public Property StatoMessaggiIMP() As Short
      Get
        Return MyBase.GetFieldShort(Me(dt750_088.StatoMessaggiIMPColumn), dt750_088.StatoMessaggiIMPColumn.ColumnName)
      End Get
      Set(ByVal Value As Short)
        MyBase.SetField(Me(dt750_088.StatoMessaggiIMPColumn), Value, dt750_088.StatoMessaggiIMPColumn.ColumnName)
      End Set
    End Property
    Public Property StatoMessaggiANA() As Short
      Get
        Return MyBase.GetFieldShort(Me(dt750_088.StatoMessaggiANAColumn), dt750_088.StatoMessaggiANAColumn.ColumnName)
      End Get
      Set(ByVal Value As Short)
        MyBase.SetField(Me(dt750_088.StatoMessaggiANAColumn), Value, dt750_088.StatoMessaggiANAColumn.ColumnName)
      End Set
    End Property
    Public Property StatoMessaggiAC() As Short
      Get
        Return MyBase.GetFieldShort(Me(dt750_088.StatoMessaggiACColumn), dt750_088.StatoMessaggiACColumn.ColumnName)
      End Get
      Set(ByVal Value As Short)
        MyBase.SetField(Me(dt750_088.StatoMessaggiACColumn), Value, dt750_088.StatoMessaggiACColumn.ColumnName)
      End Set
    End Property
    Public Property StatoMessaggiSOCNOOP() As Short
      Get
        Return MyBase.GetFieldShort(Me(dt750_088.StatoMessaggiSOCNOOPColumn), dt750_088.StatoMessaggiSOCNOOPColumn.ColumnName)
      End Get
      Set(ByVal Value As Short)
        MyBase.SetField(Me(dt750_088.StatoMessaggiSOCNOOPColumn), Value, dt750_088.StatoMessaggiSOCNOOPColumn.ColumnName)
      End Set
    End Property
    Public Property StatoMessaggiRN() As Short
      Get
        Return MyBase.GetFieldShort(Me(dt750_088.StatoMessaggiRNColumn), dt750_088.StatoMessaggiRNColumn.ColumnName)
      End Get
      Set(ByVal Value As Short)
        MyBase.SetField(Me(dt750_088.StatoMessaggiRNColumn), Value, dt750_088.StatoMessaggiRNColumn.ColumnName)
      End Set
    End Property

  End Class

End Class
