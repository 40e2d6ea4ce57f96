Imports Bridator.Framework.Base.Serv_DefBase



Partial Public Class dsAnagrafica750
  Inherits DataSetBase
  Partial Public Class _750_088Row
    Inherits DataRowBase
    ''' <summary>
    ''' Each checklist question has separate Yes and No columns. No setter here touches the partner
    ''' column, so setting one side leaves the other as it was. Callers that need exactly one answer
    ''' must clear the opposite column themselves.
    ''' </summary>
    Public Property ChkLstI_BilIrapNo() As String
      Get
        With Me
          Return .GetFieldString(.Item(.dt750_088.ChkLstI_BilIrapNoColumn), .dt750_088.ChkLstI_BilIrapNoColumn.ColumnName)
        End With
      End Get
      Set(ByVal value As String)
        With Me
          .SetField(.Item(.dt750_088.ChkLstI_BilIrapNoColumn), value, .dt750_088.ChkLstI_BilIrapNoColumn.ColumnName)
        End With
      End Set
    End Property
    Public Property ChkLstI_DedIrapYes() As String
      Get
        With Me
          Return .GetFieldString(.Item(.dt750_088.ChkLstI_DedIrapYesColumn), .dt750_088.ChkLstI_DedIrapYesColumn.ColumnName)
        End With
      End Get
      Set(ByVal value As String)
        With Me
          .SetField(.Item(.dt750_088.ChkLstI_DedIrapYesColumn), value, .dt750_088.ChkLstI_DedIrapYesColumn.ColumnName)
        End With
      End Set
    End Property
    Public Property ChkLstI_DedIrapNo() As String
      Get
        With Me
          Return .GetFieldString(.Item(.dt750_088.ChkLstI_DedIrapNoColumn), .dt750_088.ChkLstI_DedIrapNoColumn.ColumnName)
        End With
      End Get
      Set(ByVal value As String)
        With Me
          .SetField(.Item(.dt750_088.ChkLstI_DedIrapNoColumn), value, .dt750_088.ChkLstI_DedIrapNoColumn.ColumnName)
        End With
      End Set
    End Property
    Public Property ChkLstI_RettFiscIYes() As String
      Get
        With Me
          Return .GetFieldString(.Item(.dt750_088.ChkLstI_RettFiscIYesColumn), .dt750_088.ChkLstI_RettFiscIYesColumn.ColumnName)
        End With
      End Get
      Set(ByVal value As String)
        With Me
          .SetField(.Item(.dt750_088.ChkLstI_RettFiscIYesColumn), value, .dt750_088.ChkLstI_RettFiscIYesColumn.ColumnName)
        End With
      End Set
    End Property
    Public Property ChkLstI_RettFiscINo() As String
      Get
        With Me
          Return .GetFieldString(.Item(.dt750_088.ChkLstI_RettFiscINoColumn), .dt750_088.ChkLstI_RettFiscINoColumn.ColumnName)
        End With
      End Get
      Set(ByVal value As String)
        With Me
          .SetField(.Item(.dt750_088.ChkLstI_RettFiscINoColumn), value, .dt750_088.ChkLstI_RettFiscINoColumn.ColumnName)
        End With
      End Set
    End Property
    Public Property ChkLstI_CredEmergYes() As String
      Get
        With Me
          Return .GetFieldString(.Item(.dt750_088.ChkLstI_CredEmergYesColumn), .dt750_088.ChkLstI_CredEmergYesColumn.ColumnName)
        End With
      End Get
      Set(ByVal value As String)
        With Me
          .SetField(.Item(.dt750_088.ChkLstI_CredEmergYesColumn), value, .dt750_088.ChkLstI_CredEmergYesColumn.ColumnName)
        End With
      End Set
    End Property
    Public Property ChkLstI_CredEmergNo() As String
      Get
        With Me
          Return .GetFieldString(.Item(.dt750_088.ChkLstI_CredEmergNoColumn), .dt750_088.ChkLstI_CredEmergNoColumn.ColumnName)
        End With
      End Get
      Set(ByVal value As String)
        With Me
          .SetField(.Item(.dt750_088.ChkLstI_CredEmergNoColumn), value, .dt750_088.ChkLstI_CredEmergNoColumn.ColumnName)
        End With
      End Set
    End Property
    Public Property ChkLstI_CompAnnoYes() As String
      Get
        With Me
          Return .GetFieldString(.Item(.dt750_088.ChkLstI_CompAnnoYesColumn), .dt750_088.ChkLstI_CompAnnoYesColumn.ColumnName)
        End With
      End Get
      Set(ByVal value As String)
        With Me
          .SetField(.Item(.dt750_088.ChkLstI_CompAnnoYesColumn), value, .dt750_088.ChkLstI_CompAnnoYesColumn.ColumnName)
        End With
      End Set
    End Property
    Public Property ChkLstI_CompAnnoNo() As String
      Get
        With Me
          Return .GetFieldString(.Item(.dt750_088.ChkLstI_CompAnnoNoColumn), .dt750_088.ChkLstI_CompAnnoNoColumn.ColumnName)
        End With
      End Get
      Set(ByVal value As String)
        With Me
          .SetField(.Item(.dt750_088.ChkLstI_CompAnnoNoColumn), value, .dt750_088.ChkLstI_CompAnnoNoColumn.ColumnName)
        End With
      End Set
    End Property
    Public Property ChkLstI_ConF24SalYes() As String
      Get
        With Me
          Return .GetFieldString(.Item(.dt750_088.ChkLstI_ConF24SalYesColumn), .dt750_088.ChkLstI_ConF24SalYesColumn.ColumnName)
        End With
      End Get
      Set(ByVal value As String)
        With Me
          .SetField(.Item(.dt750_088.ChkLstI_ConF24SalYesColumn), value, .dt750_088.ChkLstI_ConF24SalYesColumn.ColumnName)
        End With
      End Set
    End Property
    Public Property ChkLstI_ConF24SalNo() As String
      Get
        With Me
          Return .GetFieldString(.Item(.dt750_088.ChkLstI_ConF24SalNoColumn), .dt750_088.ChkLstI_ConF24SalNoColumn.ColumnName)
        End With
      End Get
      Set(ByVal value As String)
        With Me
          .SetField(.Item(.dt750_088.ChkLstI_ConF24SalNoColumn), value, .dt750_088.ChkLstI_ConF24SalNoColumn.ColumnName)
        End With
      End Set
    End Property
    Public Property ChkLstI_ConF24AccYes() As String
      Get
        With Me
          Return .GetFieldString(.Item(.dt750_088.ChkLstI_ConF24AccYesColumn), .dt750_088.ChkLstI_ConF24AccYesColumn.ColumnName)
        End With
      End Get
      Set(ByVal value As String)
        With Me
          .SetField(.Item(.dt750_088.ChkLstI_ConF24AccYesColumn), value, .dt750_088.ChkLstI_ConF24AccYesColumn.ColumnName)
        End With
      End Set
    End Property
    Public Property ChkLstI_ConF24AccNo() As String
      Get
        With Me
          Return .GetFieldString(.Item(.dt750_088.ChkLstI_ConF24AccNoColumn), .dt750_088.ChkLstI_ConF24AccNoColumn.ColumnName)
        End With
      End Get
      Set(ByVal value As String)
        With Me
          .SetField(.Item(.dt750_088.ChkLstI_ConF24AccNoColumn), value, .dt750_088.ChkLstI_ConF24AccNoColumn.ColumnName)
        End With
      End Set
    End Property
    Public Property ChkLstI_ContrPosYes() As String
      Get
        With Me
          Return .GetFieldString(.Item(.dt750_088.ChkLstI_ContrPosYesColumn), .dt750_088.ChkLstI_ContrPosYesColumn.ColumnName)
        End With
      End Get
      Set(ByVal value As String)
        With Me
          .SetField(.Item(.dt750_088.ChkLstI_ContrPosYesColumn), value, .dt750_088.ChkLstI_ContrPosYesColumn.ColumnName)
        End With
      End Set
    End Property
    Public Property ChkLstI_ContrPosNo() As String
      Get
        With Me
          Return .GetFieldString(.Item(.dt750_088.ChkLstI_ContrPosNoColumn), .dt750_088.ChkLstI_ContrPosNoColumn.ColumnName)
        End With
      End Get
      Set(ByVal value As String)
        With Me
          .SetField(.Item(.dt750_088.ChkLstI_ContrPosNoColumn), value, .dt750_088.ChkLstI_ContrPosNoColumn.ColumnName)
        End With
      End Set
    End Property
    Public Property ChkLstI_VistoConYes() As String
      Get
        With Me
          Return .GetFieldString(.Item(.dt750_088.ChkLstI_VistoConYesColumn), .dt750_088.ChkLstI_VistoConYesColumn.ColumnName)
        End With
      End Get
      Set(ByVal value As String)
        With Me
          .SetField(.Item(.dt750_088.ChkLstI_VistoConYesColumn), value, .dt750_088.ChkLstI_VistoConYesColumn.ColumnName)
        End With
      End Set
    End Property
    Public Property ChkLstI_VistoConNo() As String
      Get
        With Me
          Return .GetFieldString(.Item(.dt750_088.ChkLstI_VistoConNoColumn), .dt750_088.ChkLstI_VistoConNoColumn.ColumnName)
        End With
      End Get
      Set(ByVal value As String)
        With Me
          .SetField(.Item(.dt750_088.ChkLstI_VistoConNoColumn), value, .dt750_088.ChkLstI_VistoConNoColumn.ColumnName)
        End With
      End Set
    End Property
    ''' <summary>
    ''' Stored as a String, so no date format is checked at this layer.
    ''' </summary>
    Public Property DatChkLst_Irap() As String
      Get
        With Me
          Return .GetFieldString(.Item(.dt750_088.DatChkLst_IrapColumn), .dt750_088.DatChkLst_IrapColumn.ColumnName)
        End With
      End Get
      Set(ByVal value As String)
        With Me
          .SetField(.Item(.dt750_088.DatChkLst_IrapColumn), value, .dt750_088.DatChkLst_IrapColumn.ColumnName)
        End With
      End Set
    End Property
    Public Property NoStudiCompG() As String
      Get
        With Me
          Return .GetFieldString(.Item(.dt750_088.NoStudiCompGColumn), .dt750_088.NoStudiCompGColumn.ColumnName)
        End With
      End Get
      Set(ByVal value As String)
        With Me
          .SetField(.Item(.dt750_088.NoStudiCompGColumn), value, .dt750_088.NoStudiCompGColumn.ColumnName)
        End With
      End Set
    End Property
    Public Property NoStudiCompF() As String
      Get
        With Me
          Return .GetFieldString(.Item(.dt750_088.NoStudiCompFColumn), .dt750_088.NoStudiCompFColumn.ColumnName)
        End With
      End Get
      Set(ByVal value As String)
        With Me
          .SetField(.Item(.dt750_088.NoStudiCompFColumn), value, .dt750_088.NoStudiCompFColumn.ColumnName)
        End With
      End Set
    End Property
    Public Property Old_CompDI() As String
      Get
        With Me
          Return .GetFieldString(.Item(.dt750_088.Old_CompDIColumn), .dt750_088.Old_CompDIColumn.ColumnName)
        End With
      End Get
      Set(ByVal value As String)
        With Me
          .SetField(.Item(.dt750_088.Old_CompDIColumn), value, .dt750_088.Old_CompDIColumn.ColumnName)
        End With
      End Set
    End Property
    Public Property Old_CompVO() As String
      Get
        With Me
          Return .GetFieldString(.Item(.dt750_088.Old_CompVOColumn), .dt750_088.Old_CompVOColumn.ColumnName)
        End With
      End Get
      Set(ByVal value As String)
        With Me
          .SetField(.Item(.dt750_088.Old_CompVOColumn), value, .dt750_088.Old_CompVOColumn.ColumnName)
        End With
      End Set
    End Property
    Public Property ProspVerifica() As String
      Get
        With Me
          Return .GetFieldString(.Item(.dt750_088.ProspVerificaColumn), .dt750_088.ProspVerificaColumn.ColumnName)
        End With
      End Get
      Set(ByVal value As String)
        With Me
          .SetField(.Item(.dt750_088.ProspVerificaColumn), value, .dt750_088.ProspVerificaColumn.ColumnName)
        End With
      End Set
    End Property
    Public Property LasRiep() As String
      Get
        With Me
          Return .GetFieldString(.Item(.dt750_088.LasRiepColumn), .dt750_088.LasRiepColumn.ColumnName)
        End With
      End Get
      Set(ByVal value As String)
        With Me
          .SetField(.Item(.dt750_088.LasRiepColumn), value, .dt750_088.LasRiepColumn.ColumnName)
        End With
      End Set
    End Property
    Public Property FromPCH4() As String
      Get
        With Me
          Return .GetFieldString(.Item(.dt750_088.FromPCH4Column), .dt750_088.FromPCH4Column.ColumnName)
        End With
      End Get
      Set(ByVal value As String)
        With Me
          .SetField(.Item(.dt750_088.FromPCH4Column), value, .dt750_088.FromPCH4Column.ColumnName)
        End With
      End Set
    End Property
    Public Property PresTardiva() As Short
      Get
        With Me
          Return .GetFieldShort(.Item(.dt750_088.PresTardivaColumn), .dt750_088.PresTardivaColumn.ColumnName)
        End With
      End Get
      Set(ByVal value As Short)
        ' This is a substring test against the pipe-separated list. A Short renders only as digits
        ' with an optional minus sign, and the pipes separate single digits, so exactly 0, 1 and 2
        ' pass. For example, 12 and -1 are not substrings of "0|1|2" and are rejected. The same
        ' literal appears in PresTardiva_Irap, so changing the allowed values means editing both.
        If "0|1|2".Contains(value.ToString()) = False Then
          ' A rejected value raises a modal message box instead of an exception, so the call
          ' blocks until the user dismisses it.
          MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna PresTardiva della tabella 750_088", value.ToString))
          ' Returning here leaves the stored value unchanged and gives the caller no error. The
          ' only way to detect a rejection is to read the property back.
          Return
        End If
        With Me
          .SetField(.Item(.dt750_088.PresTardivaColumn), value, .dt750_088.PresTardivaColumn.ColumnName)
        End With
      End Set
    End Property
    Public Property PresTardiva_Irap() As Short
      Get
        With Me
          Return .GetFieldShort(.Item(.dt750_088.PresTardiva_IrapColumn), .dt750_088.PresTardiva_IrapColumn.ColumnName)
        End With
      End Get
      Set(ByVal value As Short)
        ' Same 0, 1, 2 rule as PresTardiva, but with bridator own literal, so the two lists must be
        ' kept in step by hand.
        If "0|1|2".Contains(value.ToString()) = False Then
          MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna PresTardiva_Irap della tabella 750_088", value.ToString))
          Return
        End If
        With Me
          .SetField(.Item(.dt750_088.PresTardiva_IrapColumn), value, .dt750_088.PresTardiva_IrapColumn.ColumnName)
        End With
      End Set
    End Property
    ''' <summary>
    ''' The date and time of this variation are held in two separate String columns, this one and
    ''' OraVarRXdaF24 below, with no format check. Code that orders or compares variations has to
    ''' read both.
    ''' </summary>
    Public Property DatVarRXdaF24() As String
      Get
        With Me
          Return .GetFieldString(.Item(.dt750_088.DatVarRXdaF24Column), .dt750_088.DatVarRXdaF24Column.ColumnName)
        End With
      End Get
      Set(ByVal value As String)
        With Me
          .SetField(.Item(.dt750_088.DatVarRXdaF24Column), value, .dt750_088.DatVarRXdaF24Column.ColumnName)
        End With
      End Set
    End Property
    Public Property OraVarRXdaF24() As String
      Get
        With Me
          Return .GetFieldString(.Item(.dt750_088.OraVarRXdaF24Column), .dt750_088.OraVarRXdaF24Column.ColumnName)
        End With
      End Get
      Set(ByVal value As String)
        With Me
          .SetField(.Item(.dt750_088.OraVarRXdaF24Column), value, .dt750_088.OraVarRXdaF24Column.ColumnName)
        End With
      End Set
    End Property
    ''' <summary>
    ''' Unlike PresTardiva, this property and the Short properties below accept any Short value,
    ''' including negatives and zero. No range is enforced here.
    ''' </summary>
    Public Property NumS_RighiS45() As Short
      Get
        With Me
          Return .GetFieldShort(.Item(.dt750_088.NumS_RighiS45Column), .dt750_088.NumS_RighiS45Column.ColumnName)
        End With
      End Get
      Set(ByVal value As Short)
        With Me
          .SetField(.Item(.dt750_088.NumS_RighiS45Column), value, .dt750_088.NumS_RighiS45Column.ColumnName)
        End With
      End Set
    End Property
    Public Property FlagEsoneroVistoConf() As Short
      Get
        With Me
          Return .GetFieldShort(.Item(.dt750_088.FlagEsoneroVistoConfColumn), .dt750_088.FlagEsoneroVistoConfColumn.ColumnName)
        End With
      End Get
      Set(ByVal value As Short)
        With Me
          .SetField(.Item(.dt750_088.FlagEsoneroVistoConfColumn), value, .dt750_088.FlagEsoneroVistoConfColumn.ColumnName)
        End With
      End Set
    End Property
    ''' <summary>
    ''' The three StatoMessaggi columns are independent Shorts. Nothing here ties IMP, ANA and AC
    ''' together or limits their values, so any consistency between them is up to the callers.
    ''' </summary>
    Public Property StatoMessaggiIMP() As Short
      Get
        With Me
          Return .GetFieldShort(.Item(.dt750_088.StatoMessaggiIMPColumn), .dt750_088.StatoMessaggiIMPColumn.ColumnName)
        End With
      End Get
      Set(ByVal value As Short)
        With Me
          .SetField(.Item(.dt750_088.StatoMessaggiIMPColumn), value, .dt750_088.StatoMessaggiIMPColumn.ColumnName)
        End With
      End Set
    End Property
    Public Property StatoMessaggiANA() As Short
      Get
        With Me
          Return .GetFieldShort(.Item(.dt750_088.StatoMessaggiANAColumn), .dt750_088.StatoMessaggiANAColumn.ColumnName)
        End With
      End Get
      Set(ByVal value As Short)
        With Me
          .SetField(.Item(.dt750_088.StatoMessaggiANAColumn), value, .dt750_088.StatoMessaggiANAColumn.ColumnName)
        End With
      End Set
    End Property
    Public Property StatoMessaggiAC() As Short
      Get
        With Me
          Return .GetFieldShort(.Item(.dt750_088.StatoMessaggiACColumn), .dt750_088.StatoMessaggiACColumn.ColumnName)
        End With
      End Get
      Set(ByVal value As Short)
        With Me
          .SetField(.Item(.dt750_088.StatoMessaggiACColumn), value, .dt750_088.StatoMessaggiACColumn.ColumnName)
        End With
      End Set
    End Property
  End Class
End Class
