Imports Bridator.Framework.Base

Partial Public Class ds750_450
  Inherits Serv_DefBase.DataSetBase


  Partial Public Class _750_450Row
    Inherits Serv_DefBase.DataRowBase


    ''' <summary>
    ''' Each numeric field has two getters. This parameterless form always passes False as the last
    ''' argument of GetFieldDec. The read-only overload below passes the caller's bolNegative
    ''' through unchanged.
    ''' </summary>
    Public Property I_IIAccDov_Rid() As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dt750_450.I_IIAccDov_RidColumn), dt750_450.I_IIAccDov_RidColumn.ColumnName, False)
      End Get
      Set(ByVal value As Decimal)
        Me.SetField(Me.Item(dt750_450.I_IIAccDov_RidColumn), value, dt750_450.I_IIAccDov_RidColumn.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' This overload differs only by bridator parameter, so both getters share one name. Only the
    ''' parameterless form has a setter.
    ''' </summary>
    Public ReadOnly Property I_IIAccDov_Rid(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dt750_450.I_IIAccDov_RidColumn), dt750_450.I_IIAccDov_RidColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property I_IIAccVers_Rid() As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dt750_450.I_IIAccVers_RidColumn), dt750_450.I_IIAccVers_RidColumn.ColumnName, False)
      End Get
      Set(ByVal value As Decimal)
        Me.SetField(Me.Item(dt750_450.I_IIAccVers_RidColumn), value, dt750_450.I_IIAccVers_RidColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property I_IIAccVers_Rid(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dt750_450.I_IIAccVers_RidColumn), dt750_450.I_IIAccVers_RidColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property I_CredUtil_Rid() As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dt750_450.I_CredUtil_RidColumn), dt750_450.I_CredUtil_RidColumn.ColumnName, False)
      End Get
      Set(ByVal value As Decimal)
        Me.SetField(Me.Item(dt750_450.I_CredUtil_RidColumn), value, dt750_450.I_CredUtil_RidColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property I_CredUtil_Rid(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dt750_450.I_CredUtil_RidColumn), dt750_450.I_CredUtil_RidColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' Long columns go through GetFieldlong, with the same pattern as the Decimal columns: False by
    ''' default, or bolNegative through the overload.
    ''' </summary>
    Public Property Q_CreIRESDaRX() As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_450.Q_CreIRESDaRXColumn), dt750_450.Q_CreIRESDaRXColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me.Item(dt750_450.Q_CreIRESDaRXColumn), value, dt750_450.Q_CreIRESDaRXColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property Q_CreIRESDaRX(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_450.Q_CreIRESDaRXColumn), dt750_450.Q_CreIRESDaRXColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' Mode fields are Short and have no bolNegative overload, because GetFieldShort is called
    ''' without that argument.
    ''' </summary>
    Public Property Q_CalcCredIRES() As Short
      Get
        Return Me.GetFieldShort(Me.Item(dt750_450.Q_CalcCredIRESColumn), dt750_450.Q_CalcCredIRESColumn.ColumnName)
      End Get
      Set(ByVal value As Short)
        '-- 23/05/2022 SPERIMENTALE X CONTROLLARE VALORI AMMESSI NEL CAMPO
        If DirectCast("0|1|2", String).Contains(value.ToString()) Then
          ' Only 0, 1 or 2 get here. The check is a substring test on "0|1|2", and the pipes stop
          ' longer text from matching. For 12 the text is "12" and for -1 it is "-1", and neither
          ' occurs in the list.
          Me.SetField(Me.Item(dt750_450.Q_CalcCredIRESColumn), value, dt750_450.Q_CalcCredIRESColumn.ColumnName)
        Else
          ' A rejected value is not written and the column keeps what it held. A modal message box
          ' names the value and the column, then the setter returns normally. The caller gets no
          ' exception and cannot tell that the assignment was dropped.
          MsgBox($"Il valore {value.ToString()} non e' un valore ammesso nel combo associato alla colonna Q_CalcCredIRES della tabella 750_450")
        End If
      End Set
    End Property

    Public Property Q_CreDimAcc() As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_450.Q_CreDimAccColumn), dt750_450.Q_CreDimAccColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me.Item(dt750_450.Q_CreDimAccColumn), value, dt750_450.Q_CreDimAccColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property Q_CreDimAcc(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_450.Q_CreDimAccColumn), dt750_450.Q_CreDimAccColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property Q_CalcAcconti() As Short
      Get
        Return Me.GetFieldShort(Me.Item(dt750_450.Q_CalcAccontiColumn), dt750_450.Q_CalcAccontiColumn.ColumnName)
      End Get
      Set(ByVal value As Short)
        '-- 23/05/2022 SPERIMENTALE X CONTROLLARE VALORI AMMESSI NEL CAMPO
        If DirectCast("0|1|2|3|4", String).Contains(value.ToString()) Then
          ' Same substring test, against "0|1|2|3|4", so only 0 to 4 pass. This mode allows two
          ' more choices than Q_CalcCredIRES.
          Me.SetField(Me.Item(dt750_450.Q_CalcAccontiColumn), value, dt750_450.Q_CalcAccontiColumn.ColumnName)
        Else
          ' As with Q_CalcCredIRES, the old value stays and only the message box reports the
          ' rejection.
          MsgBox($"Il valore {value.ToString()} non e' un valore ammesso nel combo associato alla colonna Q_CalcAcconti della tabella 750_450")
        End If
      End Set
    End Property

    Public Property Q_Imposta() As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_450.Q_ImpostaColumn), dt750_450.Q_ImpostaColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me.Item(dt750_450.Q_ImpostaColumn), value, dt750_450.Q_ImpostaColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property Q_Imposta(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_450.Q_ImpostaColumn), dt750_450.Q_ImpostaColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property Q_AccTot() As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dt750_450.Q_AccTotColumn), dt750_450.Q_AccTotColumn.ColumnName, False)
      End Get
      Set(ByVal value As Decimal)
        Me.SetField(Me.Item(dt750_450.Q_AccTotColumn), value, dt750_450.Q_AccTotColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property Q_AccTot(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dt750_450.Q_AccTotColumn), dt750_450.Q_AccTotColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property Q_IAccDov() As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dt750_450.Q_IAccDovColumn), dt750_450.Q_IAccDovColumn.ColumnName, False)
      End Get
      Set(ByVal value As Decimal)
        Me.SetField(Me.Item(dt750_450.Q_IAccDovColumn), value, dt750_450.Q_IAccDovColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property Q_IAccDov(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dt750_450.Q_IAccDovColumn), dt750_450.Q_IAccDovColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property Q_IIAccDov() As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dt750_450.Q_IIAccDovColumn), dt750_450.Q_IIAccDovColumn.ColumnName, False)
      End Get
      Set(ByVal value As Decimal)
        Me.SetField(Me.Item(dt750_450.Q_IIAccDovColumn), value, dt750_450.Q_IIAccDovColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property Q_IIAccDov(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dt750_450.Q_IIAccDovColumn), dt750_450.Q_IIAccDovColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property Q_IAccDaVers() As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dt750_450.Q_IAccDaVersColumn), dt750_450.Q_IAccDaVersColumn.ColumnName, False)
      End Get
      Set(ByVal value As Decimal)
        Me.SetField(Me.Item(dt750_450.Q_IAccDaVersColumn), value, dt750_450.Q_IAccDaVersColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property Q_IAccDaVers(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dt750_450.Q_IAccDaVersColumn), dt750_450.Q_IAccDaVersColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property Q_IIAccDaVers() As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dt750_450.Q_IIAccDaVersColumn), dt750_450.Q_IIAccDaVersColumn.ColumnName, False)
      End Get
      Set(ByVal value As Decimal)
        Me.SetField(Me.Item(dt750_450.Q_IIAccDaVersColumn), value, dt750_450.Q_IIAccDaVersColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property Q_IIAccDaVers(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dt750_450.Q_IIAccDaVersColumn), dt750_450.Q_IIAccDaVersColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property Q_CredUtil() As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dt750_450.Q_CredUtilColumn), dt750_450.Q_CredUtilColumn.ColumnName, False)
      End Get
      Set(ByVal value As Decimal)
        Me.SetField(Me.Item(dt750_450.Q_CredUtilColumn), value, dt750_450.Q_CredUtilColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property Q_CredUtil(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dt750_450.Q_CredUtilColumn), dt750_450.Q_CredUtilColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property I_DaVersare() As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dt750_450.I_DaVersareColumn), dt750_450.I_DaVersareColumn.ColumnName, False)
      End Get
      Set(ByVal value As Decimal)
        Me.SetField(Me.Item(dt750_450.I_DaVersareColumn), value, dt750_450.I_DaVersareColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property I_DaVersare(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dt750_450.I_DaVersareColumn), dt750_450.I_DaVersareColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property Q_DaVersare() As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dt750_450.Q_DaVersareColumn), dt750_450.Q_DaVersareColumn.ColumnName, False)
      End Get
      Set(ByVal value As Decimal)
        Me.SetField(Me.Item(dt750_450.Q_DaVersareColumn), value, dt750_450.Q_DaVersareColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property Q_DaVersare(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me.Item(dt750_450.Q_DaVersareColumn), dt750_450.Q_DaVersareColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' Unlike the other mode fields, this setter has no allowed-value check, so any Short is stored
    ''' as given.
    ''' </summary>
    Public Property IIAccDL124_Calc() As Short
      Get
        Return Me.GetFieldShort(Me.Item(dt750_450.IIAccDL124_CalcColumn), dt750_450.IIAccDL124_CalcColumn.ColumnName)
      End Get
      Set(ByVal value As Short)
        Me.SetField(Me.Item(dt750_450.IIAccDL124_CalcColumn), value, dt750_450.IIAccDL124_CalcColumn.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' Text field read through GetFieldString and written through SetField, with no bolNegative
    ''' overload.
    ''' </summary>
    Public Property IIAccDL124() As String
      Get
        Return Me.GetFieldString(Me.Item(dt750_450.IIAccDL124Column), dt750_450.IIAccDL124Column.ColumnName)
      End Get
      Set(ByVal value As String)
        Me.SetField(Me.Item(dt750_450.IIAccDL124Column), value, dt750_450.IIAccDL124Column.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' The W2_ group repeats Q_CreIRESDaRX, Q_CalcCredIRES, Q_CreDimAcc, Q_CalcAcconti and
    ''' Q_Imposta in the same order and with the same types.
    ''' </summary>
    Public Property W2_CreIRESDaRX() As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_450.W2_CreIRESDaRXColumn), dt750_450.W2_CreIRESDaRXColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me.Item(dt750_450.W2_CreIRESDaRXColumn), value, dt750_450.W2_CreIRESDaRXColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property W2_CreIRESDaRX(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_450.W2_CreIRESDaRXColumn), dt750_450.W2_CreIRESDaRXColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property W2_CalcCredIRES() As Short
      Get
        Return Me.GetFieldShort(Me.Item(dt750_450.W2_CalcCredIRESColumn), dt750_450.W2_CalcCredIRESColumn.ColumnName)
      End Get
      Set(ByVal value As Short)
        '-- 23/05/2022 SPERIMENTALE X CONTROLLARE VALORI AMMESSI NEL CAMPO
        If DirectCast("0|1|2", String).Contains(value.ToString()) Then
          ' Same rule as Q_CalcCredIRES: only 0, 1 or 2 are written.
          Me.SetField(Me.Item(dt750_450.W2_CalcCredIRESColumn), value, dt750_450.W2_CalcCredIRESColumn.ColumnName)
        Else
          ' A rejected value leaves the column unchanged and raises no exception to the caller.
          MsgBox($"Il valore {value.ToString()} non e' un valore ammesso nel combo associato alla colonna W2_CalcCredIRES della tabella 750_450")
        End If
      End Set
    End Property

    Public Property W2_CreDimAcc() As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_450.W2_CreDimAccColumn), dt750_450.W2_CreDimAccColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me.Item(dt750_450.W2_CreDimAccColumn), value, dt750_450.W2_CreDimAccColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property W2_CreDimAcc(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_450.W2_CreDimAccColumn), dt750_450.W2_CreDimAccColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property W2_Calc_Acc() As Short
      Get
        Return Me.GetFieldShort(Me.Item(dt750_450.W2_Calc_AccColumn), dt750_450.W2_Calc_AccColumn.ColumnName)
      End Get
      Set(ByVal value As Short)
        '-- 23/05/2022 SPERIMENTALE X CONTROLLARE VALORI AMMESSI NEL CAMPO
        If DirectCast("0|1|2|3|4", String).Contains(value.ToString()) Then
          ' Same 0 to 4 rule as Q_CalcAcconti, although the column here is named W2_Calc_Acc.
          Me.SetField(Me.Item(dt750_450.W2_Calc_AccColumn), value, dt750_450.W2_Calc_AccColumn.ColumnName)
        Else
          ' The message names W2_Calc_Acc, the column this setter writes.
          MsgBox($"Il valore {value.ToString()} non e' un valore ammesso nel combo associato alla colonna W2_Calc_Acc della tabella 750_450")
        End If
      End Set
    End Property

    Public Property W2_Imposta() As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_450.W2_ImpostaColumn), dt750_450.W2_ImpostaColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me.Item(dt750_450.W2_ImpostaColumn), value, dt750_450.W2_ImpostaColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property W2_Imposta(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_450.W2_ImpostaColumn), dt750_450.W2_ImpostaColumn.ColumnName, bolNegative)
      End Get
    End Property

  End Class

End Class
