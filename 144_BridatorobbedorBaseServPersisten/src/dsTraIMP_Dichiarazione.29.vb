Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraIMP_Dichiarazione
  Inherits DataSetBase

#Region "Definizione delle righe"

  Partial Public Class _IMP_072Row
    Inherits DataRowBase

#Region "Dichiarazione delle variabili"

#End Region

#Region "Definizione delle proprietà della tabella base"

    ''' <summary>
    ''' Proprieta che gestisce il riferimento al valore della colonna ChiavePadre
    ''' </summary>
    ''' <value></value>
    ''' <returns>valorizza/restituisce la stringa inerente </returns>
    ''' <remarks></remarks>
    Public Property ChiavePadre() As String
      Get
        ' Me(column) reads the row's default version. On a row marked Deleted this throws
        ' DeletedRowInaccessibleException before GetFieldString runs.
        Return Me.GetFieldString(Me(Me.dtIMP_072.ChiavePadreColumn), Me.dtIMP_072.ChiavePadreColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        ' The current value is read through Me(column) as an argument, before SetField is called.
        ' On a Deleted row the setter therefore throws before anything is written.
        Me.SetField(Me(Me.dtIMP_072.ChiavePadreColumn), Value, Me.dtIMP_072.ChiavePadreColumn.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' Proprieta che gestisce il riferimento al valore della colonna ChiaveCustom
    ''' </summary>
    ''' <value></value>
    ''' <returns>valorizza/restituisce la stringa inerente </returns>
    ''' <remarks></remarks>
    Public Property ChiaveCustom() As String
      Get
        Return Me.GetFieldString(Me(Me.dtIMP_072.ChiaveCustomColumn), Me.dtIMP_072.ChiaveCustomColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(Me.dtIMP_072.ChiaveCustomColumn), Value, Me.dtIMP_072.ChiaveCustomColumn.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' Proprieta che gestisce il riferimento al valore della colonna Provenienza
    ''' </summary>
    ''' <value></value>
    ''' <returns>valorizza/restituisce il valore inerente </returns>
    ''' <remarks></remarks>
    Public Property Provenienza() As Int16
      Get
        Return Me.GetFieldShort(Me(Me.dtIMP_072.ProvenienzaColumn), Me.dtIMP_072.ProvenienzaColumn.ColumnName)
      End Get
      Set(ByVal Value As Int16)
        ' Provenienza accepts any Int16 on write. No list check happens here, unlike Calc_F and
        ' CausaEsclStudi.
        Me.SetField(Me(Me.dtIMP_072.ProvenienzaColumn), Value, Me.dtIMP_072.ProvenienzaColumn.ColumnName)
      End Set
    End Property

#End Region

#Region "Definizione delle proprietà dipendenti della tabella IMP_072"

    ''' <summary>
    ''' Proprieta che gestisce il riferimento al valore della colonna ForzaQuadro
    ''' </summary>
    ''' <value></value>
    ''' <returns>valorizza/restituisce la stringa inerente </returns>
    ''' <remarks></remarks>
    Public Property ForzaQuadro() As String
      Get
        Return Me.GetFieldString(Me(Me.dtIMP_072.ForzaQuadroColumn), Me.dtIMP_072.ForzaQuadroColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(Me.dtIMP_072.ForzaQuadroColumn), Value, Me.dtIMP_072.ForzaQuadroColumn.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' Proprieta che gestisce il riferimento al valore della colonna Calc_F
    ''' </summary>
    ''' <value></value>
    ''' <returns>valorizza/restituisce il valore inerente </returns>
    ''' <remarks></remarks>
    Public Property Calc_F() As Int16
      Get
        ' The getter does no validation. Whatever reached the column by other means, such as a
        ' fill from the database, is returned as stored, even if the setter would refuse it.
        Return Me.GetFieldShort(Me(Me.dtIMP_072.Calc_FColumn), Me.dtIMP_072.Calc_FColumn.ColumnName)
      End Get
      Set(ByVal Value As Int16)
        ' Substring test on the decimal text: the only Int16 values whose text occurs in "0|1" are
        ' 0 and 1, so 10 or -1 are refused. Adding a multi-digit code to the string would also
        ' admit each run of digits inside it.
        If ("0|1".Contains(Value.ToString)) Then
          Me.SetField(Me(Me.dtIMP_072.Calc_FColumn), Value, Me.dtIMP_072.Calc_FColumn.ColumnName)
        Else
          ' A refused value is not stored. The column keeps bridator previous content, and the setter
          ' returns normally, without an exception, once the modal box is closed. Callers get no
          ' signal beyond the dialog, and the calling thread waits until the user dismisses it.
          MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_F della tabella IMP_072", Value.ToString))
        End If
      End Set
    End Property

    ''' <summary>
    ''' Proprieta che gestisce il riferimento al valore della colonna F1Codif
    ''' </summary>
    ''' <value></value>
    ''' <returns>valorizza/restituisce la stringa inerente </returns>
    ''' <remarks></remarks>
    Public Property F1Codif() As String
      Get
        Return Me.GetFieldString(Me(Me.dtIMP_072.F1CodifColumn), Me.dtIMP_072.F1CodifColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(Me.dtIMP_072.F1CodifColumn), Value, Me.dtIMP_072.F1CodifColumn.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' Proprieta che gestisce il riferimento al valore della colonna F1DesAt
    ''' </summary>
    ''' <value></value>
    ''' <returns>valorizza/restituisce la stringa inerente </returns>
    ''' <remarks></remarks>
    Public Property F1DesAt() As String
      Get
        Return Me.GetFieldString(Me(Me.dtIMP_072.F1DesAtColumn), Me.dtIMP_072.F1DesAtColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(Me.dtIMP_072.F1DesAtColumn), Value, Me.dtIMP_072.F1DesAtColumn.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' Proprieta che gestisce il riferimento al valore della colonna CausaEsclStudi
    ''' </summary>
    ''' <value></value>
    ''' <returns>valorizza/restituisce il valore inerente </returns>
    ''' <remarks></remarks>
    Public Property CausaEsclStudi() As Int16
      Get
        ' The read side has no list check either. A value loaded directly into the column is
        ' returned even when it is outside the codes the setter accepts.
        Return Me.GetFieldShort(Me(Me.dtIMP_072.CausaEsclStudiColumn), Me.dtIMP_072.CausaEsclStudiColumn.ColumnName)
      End Get
      Set(ByVal Value As Int16)
        ' The test is a substring match on the value's decimal text, not a split on "|". It admits
        ' exactly the listed codes only because every run of digits inside the string is itself
        ' listed: 10, 13 and 14 contain 1, 3 and 4, which are already there. Adding a code such as
        ' 89 would also let 8 and 9 through. A negative value never matches, since "-" does not
        ' occur in the string.
        If ("0|1|2|3|4|5|6|7|10|13|14".Contains(Value.ToString)) Then
          Me.SetField(Me(Me.dtIMP_072.CausaEsclStudiColumn), Value, Me.dtIMP_072.CausaEsclStudiColumn.ColumnName)
        Else
          ' The rule is the same as for Calc_F. A rejected code leaves CausaEsclStudi unchanged
          ' and only shows the message, so code that reads the property right after the assignment
          ' sees the old value.
          MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna CausaEsclStudi della tabella IMP_072", Value.ToString))
        End If
      End Set
    End Property

    ''' <summary>
    ''' Proprieta che gestisce il riferimento al valore della colonna SocAgricola
    ''' </summary>
    ''' <value></value>
    ''' <returns>valorizza/restituisce la stringa inerente </returns>
    ''' <remarks></remarks>
    Public Property SocAgricola() As String
      Get
        Return Me.GetFieldString(Me(Me.dtIMP_072.SocAgricolaColumn), Me.dtIMP_072.SocAgricolaColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(Me.dtIMP_072.SocAgricolaColumn), Value, Me.dtIMP_072.SocAgricolaColumn.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' Proprieta che gestisce il riferimento al valore della colonna IAS
    ''' </summary>
    ''' <value></value>
    ''' <returns>valorizza/restituisce la stringa inerente </returns>
    ''' <remarks></remarks>
    Public Property IAS() As String
      Get
        Return Me.GetFieldString(Me(Me.dtIMP_072.IASColumn), Me.dtIMP_072.IASColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(Me.dtIMP_072.IASColumn), Value, Me.dtIMP_072.IASColumn.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' Proprieta che gestisce il riferimento al valore della colonna Rim
    ''' </summary>
    ''' <value></value>
    ''' <returns>valorizza/restituisce la stringa inerente </returns>
    ''' <remarks></remarks>
    Public Property Rim() As String
      Get
        Return Me.GetFieldString(Me(Me.dtIMP_072.RimColumn), Me.dtIMP_072.RimColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(Me.dtIMP_072.RimColumn), Value, Me.dtIMP_072.RimColumn.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' Proprieta che gestisce il riferimento al valore della colonna Ope
    ''' </summary>
    ''' <value></value>
    ''' <returns>valorizza/restituisce la stringa inerente </returns>
    ''' <remarks></remarks>
    Public Property Ope() As String
      Get
        Return Me.GetFieldString(Me(Me.dtIMP_072.OpeColumn), Me.dtIMP_072.OpeColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(Me.dtIMP_072.OpeColumn), Value, Me.dtIMP_072.OpeColumn.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' Proprieta che gestisce il riferimento al valore della colonna UtileLordo
    ''' </summary>
    ''' <value></value>
    ''' <returns>valorizza/restituisce il valore inerente </returns>
    ''' <remarks></remarks>
    Public Property UtileLordo() As Decimal
      Get
        Return Me.GetFieldDec(Me(Me.dtIMP_072.UtileLordoColumn), Me.dtIMP_072.UtileLordoColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Decimal)
        Me.SetField(Me(Me.dtIMP_072.UtileLordoColumn), Value, Me.dtIMP_072.UtileLordoColumn.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' Overload on the same column that passes bolNegative through to GetFieldDec. UtileLordo()
    ''' returns the same as UtileLordo(False). This form is read-only, so assignment always uses the
    ''' parameterless property.
    ''' </summary>
    Public ReadOnly Property UtileLordo(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me(Me.dtIMP_072.UtileLordoColumn), Me.dtIMP_072.UtileLordoColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' Proprieta che gestisce il riferimento al valore della colonna IrapLorda_Flag
    ''' </summary>
    ''' <value></value>
    ''' <returns>valorizza/restituisce il valore inerente </returns>
    ''' <remarks></remarks>
    Public Property IrapLorda_Flag() As Int16
      Get
        Return Me.GetFieldShort(Me(Me.dtIMP_072.IrapLorda_FlagColumn), Me.dtIMP_072.IrapLorda_FlagColumn.ColumnName)
      End Get
      Set(ByVal Value As Int16)
        ' IrapLorda_Flag accepts any Int16 on write. No combo list is checked, unlike Calc_F, so
        ' an out-of-list value is stored without a message.
        Me.SetField(Me(Me.dtIMP_072.IrapLorda_FlagColumn), Value, Me.dtIMP_072.IrapLorda_FlagColumn.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' Proprieta che gestisce il riferimento al valore della colonna IrapLorda
    ''' </summary>
    ''' <value></value>
    ''' <returns>valorizza/restituisce il valore inerente </returns>
    ''' <remarks></remarks>
    Public Shadows Property IrapLorda() As Long
      Get
        ' Shadows hides every base-class member named IrapLorda. Code that holds this row as
        ' DataRowBase therefore reaches the base member, not this column. Both overloads carry
        ' Shadows because Visual Basic requires the keyword on all overloads once one of them
        ' declares it.
        Return Me.GetFieldlong(Me(Me.dtIMP_072.IrapLordaColumn), Me.dtIMP_072.IrapLordaColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        Me.SetField(Me(Me.dtIMP_072.IrapLordaColumn), Value, Me.dtIMP_072.IrapLordaColumn.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' Read-only form that forwards bolNegative to GetFieldlong. The parameterless getter is the
    ''' same read with False. This form has no setter, so writes always go through the parameterless
    ''' property.
    ''' </summary>
    Public Shadows ReadOnly Property IrapLorda(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me(Me.dtIMP_072.IrapLordaColumn), Me.dtIMP_072.IrapLordaColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' Proprieta che gestisce il riferimento al valore della colonna PerditaLordo
    ''' </summary>
    ''' <value></value>
    ''' <returns>valorizza/restituisce il valore inerente </returns>
    ''' <remarks></remarks>
    Public Property PerditaLordo() As Decimal
      Get
        Return Me.GetFieldDec(Me(Me.dtIMP_072.PerditaLordoColumn), Me.dtIMP_072.PerditaLordoColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Decimal)
        Me.SetField(Me(Me.dtIMP_072.PerditaLordoColumn), Value, Me.dtIMP_072.PerditaLordoColumn.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' Same pattern as UtileLordo(bolNegative): read-only, and the parameterless getter is the read
    ''' with False.
    ''' </summary>
    Public ReadOnly Property PerditaLordo(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me(Me.dtIMP_072.PerditaLordoColumn), Me.dtIMP_072.PerditaLordoColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' Proprieta che gestisce il riferimento al valore della colonna CompPos_AmmortUnico
    ''' </summary>
    ''' <value></value>
    ''' <returns>valorizza/restituisce il valore inerente </returns>
    ''' <remarks></remarks>
    Public Property CompPos_AmmortUnico() As Long
      Get
        ' Long amounts go through GetFieldlong with the same flag. Every overload from here
        ' through SocAgr1093 follows one rule: the bolNegative form is read-only, and the
        ' parameterless getter equals passing False.
        Return Me.GetFieldlong(Me(Me.dtIMP_072.CompPos_AmmortUnicoColumn), Me.dtIMP_072.CompPos_AmmortUnicoColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        Me.SetField(Me(Me.dtIMP_072.CompPos_AmmortUnicoColumn), Value, Me.dtIMP_072.CompPos_AmmortUnicoColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property CompPos_AmmortUnico(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me(Me.dtIMP_072.CompPos_AmmortUnicoColumn), Me.dtIMP_072.CompPos_AmmortUnicoColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' Proprieta che gestisce il riferimento al valore della colonna CompPos_RettifUnico
    ''' </summary>
    ''' <value></value>
    ''' <returns>valorizza/restituisce il valore inerente </returns>
    ''' <remarks></remarks>
    Public Property CompPos_RettifUnico() As Long
      Get
        Return Me.GetFieldlong(Me(Me.dtIMP_072.CompPos_RettifUnicoColumn), Me.dtIMP_072.CompPos_RettifUnicoColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        Me.SetField(Me(Me.dtIMP_072.CompPos_RettifUnicoColumn), Value, Me.dtIMP_072.CompPos_RettifUnicoColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property CompPos_RettifUnico(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me(Me.dtIMP_072.CompPos_RettifUnicoColumn), Me.dtIMP_072.CompPos_RettifUnicoColumn.ColumnName, bolNegative)
      End Get
    End Property


    ''' <summary>
    ''' Proprieta che gestisce il riferimento al valore della colonna CompPos_AccantUnico
    ''' </summary>
    ''' <value></value>
    ''' <returns>valorizza/restituisce il valore inerente </returns>
    ''' <remarks></remarks>
    Public Property CompPos_AccantUnico() As Long
      Get
        Return Me.GetFieldlong(Me(Me.dtIMP_072.CompPos_AccantUnicoColumn), Me.dtIMP_072.CompPos_AccantUnicoColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        Me.SetField(Me(Me.dtIMP_072.CompPos_AccantUnicoColumn), Value, Me.dtIMP_072.CompPos_AccantUnicoColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property CompPos_AccantUnico(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me(Me.dtIMP_072.CompPos_AccantUnicoColumn), Me.dtIMP_072.CompPos_AccantUnicoColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' Proprieta che gestisce il riferimento al valore della colonna CompPos_TotUnico
    ''' </summary>
    ''' <value></value>
    ''' <returns>valorizza/restituisce il valore inerente </returns>
    ''' <remarks></remarks>
    Public Property CompPos_TotUnico() As Long
      Get
        Return Me.GetFieldlong(Me(Me.dtIMP_072.CompPos_TotUnicoColumn), Me.dtIMP_072.CompPos_TotUnicoColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        Me.SetField(Me(Me.dtIMP_072.CompPos_TotUnicoColumn), Value, Me.dtIMP_072.CompPos_TotUnicoColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property CompPos_TotUnico(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me(Me.dtIMP_072.CompPos_TotUnicoColumn), Me.dtIMP_072.CompPos_TotUnicoColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    '''Proprieta che gestisce il riferimento al valore della colonna PlusvAut_c1
    ''' </summary>
    ''' <value></value>
    ''' <returns>valorizza/restituisce il valore inerente </returns>
    ''' <remarks></remarks>
    Public Property PlusvAut_c1() As Long
      Get
        Return Me.GetFieldlong(Me(Me.dtIMP_072.PlusvAut_c1Column), Me.dtIMP_072.PlusvAut_c1Column.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        Me.SetField(Me(Me.dtIMP_072.PlusvAut_c1Column), Value, Me.dtIMP_072.PlusvAut_c1Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property PlusvAut_c1(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me(Me.dtIMP_072.PlusvAut_c1Column), Me.dtIMP_072.PlusvAut_c1Column.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' Proprieta che gestisce il riferimento al valore della colonna PlusvAut
    ''' </summary>
    ''' <value></value>
    ''' <returns>valorizza/restituisce il valore inerente </returns>
    ''' <remarks></remarks>
    Public Property PlusvAut() As Long
      Get
        Return Me.GetFieldlong(Me(Me.dtIMP_072.PlusvAutColumn), Me.dtIMP_072.PlusvAutColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        Me.SetField(Me(Me.dtIMP_072.PlusvAutColumn), Value, Me.dtIMP_072.PlusvAutColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property PlusvAut(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me(Me.dtIMP_072.PlusvAutColumn), Me.dtIMP_072.PlusvAutColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' Proprieta che gestisce il riferimento al valore della colonna ContrAut
    ''' </summary>
    ''' <value></value>
    ''' <returns>valorizza/restituisce il valore inerente </returns>
    ''' <remarks></remarks>
    Public Property ContrAut() As Long
      Get
        Return Me.GetFieldlong(Me(Me.dtIMP_072.ContrAutColumn), Me.dtIMP_072.ContrAutColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        Me.SetField(Me(Me.dtIMP_072.ContrAutColumn), Value, Me.dtIMP_072.ContrAutColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property ContrAut(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me(Me.dtIMP_072.ContrAutColumn), Me.dtIMP_072.ContrAutColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' Proprieta che gestisce il riferimento al valore della colonna RJ15_flag
    ''' </summary>
    ''' <value></value>
    ''' <returns>valorizza/restituisce il valore inerente </returns>
    ''' <remarks></remarks>
    Public Property RJ15_flag() As Int16
      Get
        Return Me.GetFieldShort(Me(Me.dtIMP_072.RJ15_flagColumn), Me.dtIMP_072.RJ15_flagColumn.ColumnName)
      End Get
      Set(ByVal Value As Int16)
        ' RJ15_flag is stored as given. Like IrapLorda_Flag, it has no list check and never shows
        ' the rejection message.
        Me.SetField(Me(Me.dtIMP_072.RJ15_flagColumn), Value, Me.dtIMP_072.RJ15_flagColumn.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' Proprieta che gestisce il riferimento al valore della colonna TonnageTax
    ''' </summary>
    ''' <value></value>
    ''' <returns>valorizza/restituisce il valore inerente </returns>
    ''' <remarks></remarks>
    Public Property TonnageTax() As Long
      Get
        Return Me.GetFieldlong(Me(Me.dtIMP_072.TonnageTaxColumn), Me.dtIMP_072.TonnageTaxColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        Me.SetField(Me(Me.dtIMP_072.TonnageTaxColumn), Value, Me.dtIMP_072.TonnageTaxColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property TonnageTax(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me(Me.dtIMP_072.TonnageTaxColumn), Me.dtIMP_072.TonnageTaxColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' Proprieta che gestisce il riferimento al valore della colonna SocAgr1093
    ''' </summary>
    ''' <value></value>
    ''' <returns>valorizza/restituisce il valore inerente </returns>
    ''' <remarks></remarks>
    Public Property SocAgr1093() As Long
      Get
        Return Me.GetFieldlong(Me(Me.dtIMP_072.SocAgr1093Column), Me.dtIMP_072.SocAgr1093Column.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        Me.SetField(Me(Me.dtIMP_072.SocAgr1093Column), Value, Me.dtIMP_072.SocAgr1093Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property SocAgr1093(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me(Me.dtIMP_072.SocAgr1093Column), Me.dtIMP_072.SocAgr1093Column.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' Proprieta che gestisce il riferimento al valore della colonna SocAgr1094
    ''' </summary>
    ''' <value></value>
    ''' <returns>valorizza/restituisce il valore inerente </returns>
    ''' <remarks></remarks>
    Public Property SocAgr1094() As Long
      Get
        Return Me.GetFieldlong(Me(Me.dtIMP_072.SocAgr1094Column), Me.dtIMP_072.SocAgr1094Column.ColumnName, False)
      End Get
      Set(ByVal Value As Long)
        ' SocAgr1094 offers only the parameterless property, whose getter always reads with
        ' bolNegative False.
        Me.SetField(Me(Me.dtIMP_072.SocAgr1094Column), Value, Me.dtIMP_072.SocAgr1094Column.ColumnName)
      End Set
    End Property


#End Region

  End Class

#End Region

End Class
