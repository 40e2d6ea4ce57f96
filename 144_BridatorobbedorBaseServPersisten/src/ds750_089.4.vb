Partial Class ds750_089
  Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

  Partial Public Class _750_089Row
    Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase


    ''' <summary>
    ''' Decimal amounts come in pairs. This parameterless property reads with the negative flag set
    ''' to False, and the read-only overload that follows passes the caller's flag on to
    ''' GetFieldDec. Only the parameterless form can be assigned.
    ''' </summary>
    Public Property D_VO() As Decimal
      Get
        Return Me.GetFieldDec(Me(Me.dt750_089.D_VOColumn), Me.dt750_089.D_VOColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Decimal)
        Me.SetField(Me(Me.dt750_089.D_VOColumn), Value, Me.dt750_089.D_VOColumn.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' Read-only. To store a value, assign the parameterless D_VO.
    ''' </summary>
    Public ReadOnly Property D_VO(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me(Me.dt750_089.D_VOColumn), Me.dt750_089.D_VOColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' Whole-number columns are read through GetFieldShort, which takes no sign flag, so short
    ''' fields have no overload.
    ''' </summary>
    Public Property D_StudiNumMod() As Short
      Get
        Return Me.GetFieldShort(Me(Me.dt750_089.D_StudiNumModColumn), Me.dt750_089.D_StudiNumModColumn.ColumnName)
      End Get
      Set(ByVal Value As Short)
        Me.SetField(Me(Me.dt750_089.D_StudiNumModColumn), Value, Me.dt750_089.D_StudiNumModColumn.ColumnName)
      End Set
    End Property

    Public Property D_Studi() As Decimal
      Get
        Return Me.GetFieldDec(Me(Me.dt750_089.D_StudiColumn), Me.dt750_089.D_StudiColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Decimal)
        Me.SetField(Me(Me.dt750_089.D_StudiColumn), Value, Me.dt750_089.D_StudiColumn.ColumnName)
      End Set
    End Property

    Public ReadOnly Property D_Studi(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me(Me.dt750_089.D_StudiColumn), Me.dt750_089.D_StudiColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property D_Totale() As Decimal
      Get
        Return Me.GetFieldDec(Me(Me.dt750_089.D_TotaleColumn), Me.dt750_089.D_TotaleColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Decimal)
        Me.SetField(Me(Me.dt750_089.D_TotaleColumn), Value, Me.dt750_089.D_TotaleColumn.ColumnName)
      End Set
    End Property

    Public ReadOnly Property D_Totale(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me(Me.dt750_089.D_TotaleColumn), Me.dt750_089.D_TotaleColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property E_TotCompPos() As Decimal
      Get
        Return Me.GetFieldDec(Me(Me.dt750_089.E_TotCompPosColumn), Me.dt750_089.E_TotCompPosColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Decimal)
        Me.SetField(Me(Me.dt750_089.E_TotCompPosColumn), Value, Me.dt750_089.E_TotCompPosColumn.ColumnName)
      End Set
    End Property

    Public ReadOnly Property E_TotCompPos(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me(Me.dt750_089.E_TotCompPosColumn), Me.dt750_089.E_TotCompPosColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property E_Perc() As Decimal
      Get
        Return Me.GetFieldDec(Me(Me.dt750_089.E_PercColumn), Me.dt750_089.E_PercColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Decimal)
        Me.SetField(Me(Me.dt750_089.E_PercColumn), Value, Me.dt750_089.E_PercColumn.ColumnName)
      End Set
    End Property

    Public ReadOnly Property E_Perc(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me(Me.dt750_089.E_PercColumn), Me.dt750_089.E_PercColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property E_Minimo() As Decimal
      Get
        Return Me.GetFieldDec(Me(Me.dt750_089.E_MinimoColumn), Me.dt750_089.E_MinimoColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Decimal)
        Me.SetField(Me(Me.dt750_089.E_MinimoColumn), Value, Me.dt750_089.E_MinimoColumn.ColumnName)
      End Set
    End Property

    Public ReadOnly Property E_Minimo(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me(Me.dt750_089.E_MinimoColumn), Me.dt750_089.E_MinimoColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property E_Massimo() As Decimal
      Get
        Return Me.GetFieldDec(Me(Me.dt750_089.E_MassimoColumn), Me.dt750_089.E_MassimoColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Decimal)
        Me.SetField(Me(Me.dt750_089.E_MassimoColumn), Value, Me.dt750_089.E_MassimoColumn.ColumnName)
      End Set
    End Property

    Public ReadOnly Property E_Massimo(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me(Me.dt750_089.E_MassimoColumn), Me.dt750_089.E_MassimoColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' Unlike CalcTot, this short is stored without any check of bridator value.
    ''' </summary>
    Public Property E_CalTotale() As Short
      Get
        Return Me.GetFieldShort(Me(Me.dt750_089.E_CalTotaleColumn), Me.dt750_089.E_CalTotaleColumn.ColumnName)
      End Get
      Set(ByVal Value As Short)
        Me.SetField(Me(Me.dt750_089.E_CalTotaleColumn), Value, Me.dt750_089.E_CalTotaleColumn.ColumnName)
      End Set
    End Property

    Public Property E_Totale() As Decimal
      Get
        Return Me.GetFieldDec(Me(Me.dt750_089.E_TotaleColumn), Me.dt750_089.E_TotaleColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Decimal)
        Me.SetField(Me(Me.dt750_089.E_TotaleColumn), Value, Me.dt750_089.E_TotaleColumn.ColumnName)
      End Set
    End Property

    Public ReadOnly Property E_Totale(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me(Me.dt750_089.E_TotaleColumn), Me.dt750_089.E_TotaleColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' Total-calculation code. Only the setter validates. The getter does not re-check, so a value
    ''' placed in the column by other means is returned as is.
    ''' </summary>
    Public Property CalcTot() As Short
      Get
        Return Me.GetFieldShort(Me(Me.dt750_089.CalcTotColumn), Me.dt750_089.CalcTotColumn.ColumnName)
      End Get
      Set(ByVal Value As Short)
        ' This is a substring test against "0|1|2". A Short renders as digits with an optional
        ' minus sign, and the only such substrings are "0", "1" and "2", so exactly those three
        ' values pass. Values such as -1, 3 or 12 are rejected.
        If Not "0|1|2".Contains(Value.ToString) Then
          ' A rejected value raises no exception. The user sees a modal message box and the column
          ' keeps bridator previous value, so the caller gets no signal that the assignment did not
          ' happen.
          MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna CalcTot della tabella 750_089", Value.ToString))
        Else
          ' Only reached for 0, 1 or 2.
          Me.SetField(Me(Me.dt750_089.CalcTotColumn), Value, Me.dt750_089.CalcTotColumn.ColumnName)
        End If
      End Set
    End Property

    Public Property MaxComp() As Decimal
      Get
        Return Me.GetFieldDec(Me(Me.dt750_089.MaxCompColumn), Me.dt750_089.MaxCompColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Decimal)
        Me.SetField(Me(Me.dt750_089.MaxCompColumn), Value, Me.dt750_089.MaxCompColumn.ColumnName)
      End Set
    End Property

    Public ReadOnly Property MaxComp(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me(Me.dt750_089.MaxCompColumn), Me.dt750_089.MaxCompColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' String columns are read through GetFieldString and have no sign overload. Comp_A to Comp_E
    ''' share this pattern.
    ''' </summary>
    Public Property Comp_A() As String
      Get
        Return Me.GetFieldString(Me(Me.dt750_089.Comp_AColumn), Me.dt750_089.Comp_AColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(Me.dt750_089.Comp_AColumn), Value, Me.dt750_089.Comp_AColumn.ColumnName)
      End Set
    End Property

    Public Property Comp_B() As String
      Get
        Return Me.GetFieldString(Me(Me.dt750_089.Comp_BColumn), Me.dt750_089.Comp_BColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(Me.dt750_089.Comp_BColumn), Value, Me.dt750_089.Comp_BColumn.ColumnName)
      End Set
    End Property

    Public Property Comp_C() As String
      Get
        Return Me.GetFieldString(Me(Me.dt750_089.Comp_CColumn), Me.dt750_089.Comp_CColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(Me.dt750_089.Comp_CColumn), Value, Me.dt750_089.Comp_CColumn.ColumnName)
      End Set
    End Property

    Public Property Comp_D() As String
      Get
        Return Me.GetFieldString(Me(Me.dt750_089.Comp_DColumn), Me.dt750_089.Comp_DColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(Me.dt750_089.Comp_DColumn), Value, Me.dt750_089.Comp_DColumn.ColumnName)
      End Set
    End Property

    Public Property Comp_E() As String
      Get
        Return Me.GetFieldString(Me(Me.dt750_089.Comp_EColumn), Me.dt750_089.Comp_EColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(Me.dt750_089.Comp_EColumn), Value, Me.dt750_089.Comp_EColumn.ColumnName)
      End Set
    End Property

    Public Property Compenso() As Decimal
      Get
        Return Me.GetFieldDec(Me(Me.dt750_089.CompensoColumn), Me.dt750_089.CompensoColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Decimal)
        Me.SetField(Me(Me.dt750_089.CompensoColumn), Value, Me.dt750_089.CompensoColumn.ColumnName)
      End Set
    End Property

    Public ReadOnly Property Compenso(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me(Me.dt750_089.CompensoColumn), Me.dt750_089.CompensoColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property Pagato() As Decimal
      Get
        Return Me.GetFieldDec(Me(Me.dt750_089.PagatoColumn), Me.dt750_089.PagatoColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Decimal)
        Me.SetField(Me(Me.dt750_089.PagatoColumn), Value, Me.dt750_089.PagatoColumn.ColumnName)
      End Set
    End Property

    Public ReadOnly Property Pagato(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me(Me.dt750_089.PagatoColumn), Me.dt750_089.PagatoColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property A_CriptoIAcc() As Decimal
      Get
        Return Me.GetFieldDec(Me(Me.dt750_089.A_CriptoIAccColumn), Me.dt750_089.A_CriptoIAccColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Decimal)
        Me.SetField(Me(Me.dt750_089.A_CriptoIAccColumn), Value, Me.dt750_089.A_CriptoIAccColumn.ColumnName)
      End Set
    End Property

    Public ReadOnly Property A_CriptoIAcc(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me(Me.dt750_089.A_CriptoIAccColumn), Me.dt750_089.A_CriptoIAccColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property A_CriptoIIAcc() As Decimal
      Get
        Return Me.GetFieldDec(Me(Me.dt750_089.A_CriptoIIAccColumn), Me.dt750_089.A_CriptoIIAccColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Decimal)
        Me.SetField(Me(Me.dt750_089.A_CriptoIIAccColumn), Value, Me.dt750_089.A_CriptoIIAccColumn.ColumnName)
      End Set
    End Property

    Public ReadOnly Property A_CriptoIIAcc(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me(Me.dt750_089.A_CriptoIIAccColumn), Me.dt750_089.A_CriptoIIAccColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' Record identifiers are stored as given. Nothing here generates them or enforces uniqueness.
    ''' </summary>
    Public Property Sys_NumArc() As String
      Get
        Return Me.GetFieldString(Me(Me.dt750_089.Sys_NumArcColumn), Me.dt750_089.Sys_NumArcColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(Me.dt750_089.Sys_NumArcColumn), Value, Me.dt750_089.Sys_NumArcColumn.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' Integer column read through GetFieldInt. Assigning it overwrites the stored identity value
    ''' with no check.
    ''' </summary>
    Public Property Sys_Identity() As Integer
      Get
        Return Me.GetFieldInt(Me(Me.dt750_089.Sys_IdentityColumn), Me.dt750_089.Sys_IdentityColumn.ColumnName)
      End Get
      Set(ByVal Value As Integer)
        Me.SetField(Me(Me.dt750_089.Sys_IdentityColumn), Value, Me.dt750_089.Sys_IdentityColumn.ColumnName)
      End Set
    End Property

    Public Property Sys_NumDic() As Integer
      Get
        Return Me.GetFieldInt(Me(Me.dt750_089.Sys_NumDicColumn), Me.dt750_089.Sys_NumDicColumn.ColumnName)
      End Get
      Set(ByVal Value As Integer)
        Me.SetField(Me(Me.dt750_089.Sys_NumDicColumn), Value, Me.dt750_089.Sys_NumDicColumn.ColumnName)
      End Set
    End Property

  End Class

End Class
