Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_088
  Inherits DataSetBase


  Partial Public Class _750_088Row
    Inherits DataRowBase

    ''' <summary>
    ''' Each accessor passes both the cell and that same column's name to the base helpers, so a
    ''' copied accessor must change both references together. Otherwise it reads one column while
    ''' reporting another.
    ''' </summary>
    Public Property ImpCasFiscEseguito() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dt750_088.ImpCasFiscEseguitoColumn), Me.dt750_088.ImpCasFiscEseguitoColumn.ColumnName)
      End Get

      Set(ByVal value As String)
        MyBase.SetField(Me(Me.dt750_088.ImpCasFiscEseguitoColumn), value, Me.dt750_088.ImpCasFiscEseguitoColumn.ColumnName)
      End Set
    End Property


    Public Property CompIntCorr() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dt750_088.CompIntCorrColumn), Me.dt750_088.CompIntCorrColumn.ColumnName)
      End Get

      Set(ByVal value As String)
        MyBase.SetField(Me(Me.dt750_088.CompIntCorrColumn), value, Me.dt750_088.CompIntCorrColumn.ColumnName)
      End Set
    End Property


    Public Property RichIntCorr() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dt750_088.RichIntCorrColumn), Me.dt750_088.RichIntCorrColumn.ColumnName)
      End Get

      Set(ByVal value As String)
        MyBase.SetField(Me(Me.dt750_088.RichIntCorrColumn), value, Me.dt750_088.RichIntCorrColumn.ColumnName)
      End Set
    End Property


    ''' <summary>
    ''' StatoMessaggiINTCORR is a Short status like the StatoArch fields, but bridator setter stores any
    ''' value without a range check.
    ''' </summary>
    Public Property StatoMessaggiINTCORR() As Short
      Get
        Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoMessaggiINTCORRColumn), Me.dt750_088.StatoMessaggiINTCORRColumn.ColumnName)
      End Get

      Set(ByVal value As Short)
        MyBase.SetField(Me(Me.dt750_088.StatoMessaggiINTCORRColumn), value, Me.dt750_088.StatoMessaggiINTCORRColumn.ColumnName)
      End Set
    End Property


    ''' <summary>
    ''' Dates and times of a change are kept as separate String columns, such as DatVarAccRidPrev
    ''' and OraVarAccRidPrev. Any text is stored as given, and no date or time format is checked
    ''' here.
    ''' </summary>
    Public Property DatVarAccRidPrev() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dt750_088.DatVarAccRidPrevColumn), Me.dt750_088.DatVarAccRidPrevColumn.ColumnName)
      End Get

      Set(ByVal value As String)
        MyBase.SetField(Me(Me.dt750_088.DatVarAccRidPrevColumn), value, Me.dt750_088.DatVarAccRidPrevColumn.ColumnName)
      End Set
    End Property


    Public Property OraVarAccRidPrev() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dt750_088.OraVarAccRidPrevColumn), Me.dt750_088.OraVarAccRidPrevColumn.ColumnName)
      End Get

      Set(ByVal value As String)
        MyBase.SetField(Me(Me.dt750_088.OraVarAccRidPrevColumn), value, Me.dt750_088.OraVarAccRidPrevColumn.ColumnName)
      End Set
    End Property


    ''' <summary>
    ''' Counts are Short, so they range from -32768 to 32767. Nothing here rejects a negative count.
    ''' </summary>
    Public Property NumS_RighiS490() As Short
      Get
        Return MyBase.GetFieldShort(Me(Me.dt750_088.NumS_RighiS490Column), Me.dt750_088.NumS_RighiS490Column.ColumnName)
      End Get

      Set(ByVal value As Short)
        MyBase.SetField(Me(Me.dt750_088.NumS_RighiS490Column), value, Me.dt750_088.NumS_RighiS490Column.ColumnName)
      End Set
    End Property


    Public Property NumS_PatentBox() As Short
      Get
        Return MyBase.GetFieldShort(Me(Me.dt750_088.NumS_PatentBoxColumn), Me.dt750_088.NumS_PatentBoxColumn.ColumnName)
      End Get

      Set(ByVal value As Short)
        MyBase.SetField(Me(Me.dt750_088.NumS_PatentBoxColumn), value, Me.dt750_088.NumS_PatentBoxColumn.ColumnName)
      End Set
    End Property


    Public Property PresVistoSuperBonus() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dt750_088.PresVistoSuperBonusColumn), Me.dt750_088.PresVistoSuperBonusColumn.ColumnName)
      End Get

      Set(ByVal value As String)
        MyBase.SetField(Me(Me.dt750_088.PresVistoSuperBonusColumn), value, Me.dt750_088.PresVistoSuperBonusColumn.ColumnName)
      End Set
    End Property


    Public Property DataAcc() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dt750_088.DataAccColumn), Me.dt750_088.DataAccColumn.ColumnName)
      End Get

      Set(ByVal value As String)
        MyBase.SetField(Me(Me.dt750_088.DataAccColumn), value, Me.dt750_088.DataAccColumn.ColumnName)
      End Set
    End Property


    Public Property DataAcc_IRAP() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dt750_088.DataAcc_IRAPColumn), Me.dt750_088.DataAcc_IRAPColumn.ColumnName)
      End Get

      Set(ByVal value As String)
        MyBase.SetField(Me(Me.dt750_088.DataAcc_IRAPColumn), value, Me.dt750_088.DataAcc_IRAPColumn.ColumnName)
      End Set
    End Property


    Public Property DatVarImpPDS() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dt750_088.DatVarImpPDSColumn), Me.dt750_088.DatVarImpPDSColumn.ColumnName)
      End Get

      Set(ByVal value As String)
        MyBase.SetField(Me(Me.dt750_088.DatVarImpPDSColumn), value, Me.dt750_088.DatVarImpPDSColumn.ColumnName)
      End Set
    End Property


    Public Property OraVarImpPDS() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dt750_088.OraVarImpPDSColumn), Me.dt750_088.OraVarImpPDSColumn.ColumnName)
      End Get

      Set(ByVal value As String)
        MyBase.SetField(Me(Me.dt750_088.OraVarImpPDSColumn), value, Me.dt750_088.OraVarImpPDSColumn.ColumnName)
      End Set
    End Property


    ''' <summary>
    ''' The three ChkLst_ImpPDS fields are independent String columns, and the setters do not stop
    ''' more than one of them from being set at once.
    ''' </summary>
    Public Property ChkLst_ImpPDSYes() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_ImpPDSYesColumn), Me.dt750_088.ChkLst_ImpPDSYesColumn.ColumnName)
      End Get

      Set(ByVal value As String)
        MyBase.SetField(Me(Me.dt750_088.ChkLst_ImpPDSYesColumn), value, Me.dt750_088.ChkLst_ImpPDSYesColumn.ColumnName)
      End Set
    End Property


    Public Property ChkLst_ImpPDSNo() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_ImpPDSNoColumn), Me.dt750_088.ChkLst_ImpPDSNoColumn.ColumnName)
      End Get

      Set(ByVal value As String)
        MyBase.SetField(Me(Me.dt750_088.ChkLst_ImpPDSNoColumn), value, Me.dt750_088.ChkLst_ImpPDSNoColumn.ColumnName)
      End Set
    End Property


    Public Property ChkLst_ImpPDSUnNec() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_ImpPDSUnNecColumn), Me.dt750_088.ChkLst_ImpPDSUnNecColumn.ColumnName)
      End Get

      Set(ByVal value As String)
        MyBase.SetField(Me(Me.dt750_088.ChkLst_ImpPDSUnNecColumn), value, Me.dt750_088.ChkLst_ImpPDSUnNecColumn.ColumnName)
      End Set
    End Property


    Public Property ImpPDSEseguito() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dt750_088.ImpPDSEseguitoColumn), Me.dt750_088.ImpPDSEseguitoColumn.ColumnName)
      End Get

      Set(ByVal value As String)
        MyBase.SetField(Me(Me.dt750_088.ImpPDSEseguitoColumn), value, Me.dt750_088.ImpPDSEseguitoColumn.ColumnName)
      End Set
    End Property


    Public Property NumS_RighiS45c15() As Short
      Get
        Return MyBase.GetFieldShort(Me(Me.dt750_088.NumS_RighiS45c15Column), Me.dt750_088.NumS_RighiS45c15Column.ColumnName)
      End Get

      Set(ByVal value As Short)
        MyBase.SetField(Me(Me.dt750_088.NumS_RighiS45c15Column), value, Me.dt750_088.NumS_RighiS45c15Column.ColumnName)
      End Set
    End Property


    ''' <summary>
    ''' The three StatoArch properties are the only setters in this row that validate their input.
    ''' Every other setter passes bridator value straight to SetField.
    ''' </summary>
    Public Property StatoArchModRedd() As Short
      Get
        Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoArchModReddColumn), Me.dt750_088.StatoArchModReddColumn.ColumnName)
      End Get

      Set(ByVal value As Short)
        ' The check looks for the value's decimal text inside "0|1". 0 gives "0" and 1 gives "1",
        ' and both are found. 2, 10 and -1 give "2", "10" and "-1", and none of these are found.
        ' So only 0 and 1 pass, and the "|" separator can never match a Short.
        If ("0|1".Contains(value.ToString) = False) Then
          ' A rejected value only shows a message box; nothing is thrown and nothing is stored.
          ' The column keeps bridator previous value, and the caller cannot tell from the setter that
          ' the assignment was dropped. MsgBox blocks until the dialog is closed.
          MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna StatoArchModRedd della tabella 750_088", value.ToString))
        Else
          ' Only 0 or 1 reach this line, so every value written through this property is one of
          ' those two.
          MyBase.SetField(Me(Me.dt750_088.StatoArchModReddColumn), value, Me.dt750_088.StatoArchModReddColumn.ColumnName)
        End If
      End Set
    End Property


    Public Property StatoArchImpRedd() As Short
      Get
        Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoArchImpReddColumn), Me.dt750_088.StatoArchImpReddColumn.ColumnName)
      End Get

      Set(ByVal value As Short)
        ' Same rule as StatoArchModRedd: only 0 or 1 are stored. Any other value shows a message
        ' and leaves the column unchanged.
        If ("0|1".Contains(value.ToString) = False) Then
          MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna StatoArchImpRedd della tabella 750_088", value.ToString))
        Else
          MyBase.SetField(Me(Me.dt750_088.StatoArchImpReddColumn), value, Me.dt750_088.StatoArchImpReddColumn.ColumnName)
        End If
      End Set
    End Property


    Public Property StatoArchProsp() As Short
      Get
        Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoArchProspColumn), Me.dt750_088.StatoArchProspColumn.ColumnName)
      End Get

      Set(ByVal value As Short)
        ' Same rule as StatoArchModRedd: only 0 or 1 are stored. Any other value shows a message
        ' and leaves the column unchanged.
        If ("0|1".Contains(value.ToString) = False) Then
          MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna StatoArchProsp della tabella 750_088", value.ToString))
        Else
          MyBase.SetField(Me(Me.dt750_088.StatoArchProspColumn), value, Me.dt750_088.StatoArchProspColumn.ColumnName)
        End If
      End Set
    End Property


    Public Property DatVarArch() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dt750_088.DatVarArchColumn), Me.dt750_088.DatVarArchColumn.ColumnName)
      End Get

      Set(ByVal value As String)
        MyBase.SetField(Me(Me.dt750_088.DatVarArchColumn), value, Me.dt750_088.DatVarArchColumn.ColumnName)
      End Set
    End Property


    Public Property OraVarArch() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dt750_088.OraVarArchColumn), Me.dt750_088.OraVarArchColumn.ColumnName)
      End Get

      Set(ByVal value As String)
        MyBase.SetField(Me(Me.dt750_088.OraVarArchColumn), value, Me.dt750_088.OraVarArchColumn.ColumnName)
      End Set
    End Property


    Public Property SiglaOpArch() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dt750_088.SiglaOpArchColumn), Me.dt750_088.SiglaOpArchColumn.ColumnName)
      End Get

      Set(ByVal value As String)
        MyBase.SetField(Me(Me.dt750_088.SiglaOpArchColumn), value, Me.dt750_088.SiglaOpArchColumn.ColumnName)
      End Set
    End Property


    Public Property Pubblica() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dt750_088.PubblicaColumn), Me.dt750_088.PubblicaColumn.ColumnName)
      End Get

      Set(ByVal value As String)
        MyBase.SetField(Me(Me.dt750_088.PubblicaColumn), value, Me.dt750_088.PubblicaColumn.ColumnName)
      End Set
    End Property


    Public Property Notifica() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dt750_088.NotificaColumn), Me.dt750_088.NotificaColumn.ColumnName)
      End Get

      Set(ByVal value As String)
        MyBase.SetField(Me(Me.dt750_088.NotificaColumn), value, Me.dt750_088.NotificaColumn.ColumnName)
      End Set
    End Property


    ''' <summary>
    ''' Sys_NumArc is a String even though the other Sys_ fields are Integer, so it is read and
    ''' written as text.
    ''' </summary>
    Public Property Sys_NumArc() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dt750_088.Sys_NumArcColumn), Me.dt750_088.Sys_NumArcColumn.ColumnName)
      End Get

      Set(ByVal value As String)
        MyBase.SetField(Me(Me.dt750_088.Sys_NumArcColumn), value, Me.dt750_088.Sys_NumArcColumn.ColumnName)
      End Set
    End Property


    ''' <summary>
    ''' Sys_Identity and Sys_NumDic are the only Integer fields and are read through GetFieldInt
    ''' rather than GetFieldShort. Their range is therefore the full 32-bit one.
    ''' </summary>
    Public Property Sys_Identity() As Integer
      Get
        Return MyBase.GetFieldInt(Me(Me.dt750_088.Sys_IdentityColumn), Me.dt750_088.Sys_IdentityColumn.ColumnName)
      End Get

      Set(ByVal value As Integer)
        MyBase.SetField(Me(Me.dt750_088.Sys_IdentityColumn), value, Me.dt750_088.Sys_IdentityColumn.ColumnName)
      End Set
    End Property


    Public Property Sys_NumDic() As Integer
      Get
        Return MyBase.GetFieldInt(Me(Me.dt750_088.Sys_NumDicColumn), Me.dt750_088.Sys_NumDicColumn.ColumnName)
      End Get

      Set(ByVal value As Integer)
        MyBase.SetField(Me(Me.dt750_088.Sys_NumDicColumn), value, Me.dt750_088.Sys_NumDicColumn.ColumnName)
      End Set
    End Property

  End Class

End Class
