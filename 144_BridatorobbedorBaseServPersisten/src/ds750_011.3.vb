Partial Public Class ds750_011
  Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase



  Public Partial Class _750_011Row
    Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase


    ''' <summary>
    ''' Plain Int16 field with no allowed-set check, unlike the option codes further down; any Short
    ''' value is stored as given.
    ''' </summary>
    Public Property CalcMaggRedd() As Int16
      Get
        Return Me.GetFieldShort(Me.Item(Me.dt750_011.CalcMaggReddColumn), Me.dt750_011.CalcMaggReddColumn.ColumnName)
      End Get
      Set(ByVal Value As Int16)
        Me.SetField(Of Short)(Me.Item(Me.dt750_011.CalcMaggReddColumn), Value, Me.dt750_011.CalcMaggReddColumn.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' Each Int64 amount comes as a pair: this read-write form, whose getter always passes False as
    ''' the sign flag, and a read-only overload that takes the flag from the caller. Reading
    ''' MaggRedFabb is the same as reading MaggRedFabb(False).
    ''' </summary>
    Public Property MaggRedFabb() As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.MaggRedFabbColumn), Me.dt750_011.MaggRedFabbColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Int64)
        Me.SetField(Of Int64)(Me.Item(Me.dt750_011.MaggRedFabbColumn), Value, Me.dt750_011.MaggRedFabbColumn.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' The overload differs only by bridator parameter and has no setter. Writes always go through the
    ''' parameterless setter, which stores the value as given with no sign handling.
    ''' </summary>
    Public ReadOnly Property MaggRedFabb(ByVal bolNegative As Boolean) As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.MaggRedFabbColumn), Me.dt750_011.MaggRedFabbColumn.ColumnName, bolNegative)
      End Get
    End Property
    Public Property RedAgr() As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.RedAgrColumn), Me.dt750_011.RedAgrColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Int64)
        Me.SetField(Of Int64)(Me.Item(Me.dt750_011.RedAgrColumn), Value, Me.dt750_011.RedAgrColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property RedAgr(ByVal bolNegative As Boolean) As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.RedAgrColumn), Me.dt750_011.RedAgrColumn.ColumnName, bolNegative)
      End Get
    End Property
    Public Property RedImmEst() As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.RedImmEstColumn), Me.dt750_011.RedImmEstColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Int64)
        Me.SetField(Of Int64)(Me.Item(Me.dt750_011.RedImmEstColumn), Value, Me.dt750_011.RedImmEstColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property RedImmEst(ByVal bolNegative As Boolean) As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.RedImmEstColumn), Me.dt750_011.RedImmEstColumn.ColumnName, bolNegative)
      End Get
    End Property
    ''' <summary>
    ''' Free-text field, stored as given; length and content are not checked here.
    ''' </summary>
    Public Property SocNoIAP() As String
      Get
        Return Me.GetFieldString(Me.Item(Me.dt750_011.SocNoIAPColumn), Me.dt750_011.SocNoIAPColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        Me.SetField(Of String)(Me.Item(Me.dt750_011.SocNoIAPColumn), Value, Me.dt750_011.SocNoIAPColumn.ColumnName)
      End Set
    End Property
    Public Property SoggContr() As Int16
      Get
        ' GetFieldshort and GetFieldShort name the same method, since Visual Basic identifiers
        ' ignore case. The getter does not check the value, so a value put in the column by other
        ' means comes back unchecked.
        Return Me.GetFieldshort(Me.Item(Me.dt750_011.SoggContrColumn), Me.dt750_011.SoggContrColumn.ColumnName)
      End Get
      Set(ByVal Value As Int16)
        ' The check asks whether the decimal text of Value is a substring of the pipe-separated
        ' list. Each entry is a single digit between separators, so only 0, 1, 2 and 3 pass. For
        ' example, 12 and -1 are rejected because "12" and "-1" never appear in "0|1|2|3".
        If Not "0|1|2|3".Contains(CStr(Value.ToString)) Then
          ' A rejected value shows a modal message and the setter returns normally. No exception
          ' is raised, the column keeps bridator previous value, and the caller cannot tell from the
          ' call itself that the write was dropped.
          MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna SoggContr della tabella 750_011", CStr(Value.ToString)))
        Else
          Call Me.SetField(Of Int16)(Me.Item(Me.dt750_011.SoggContrColumn), Value, Me.dt750_011.SoggContrColumn.ColumnName)
        End If
      End Set
    End Property
    Public Property PassQuadroRP() As Int16
      Get
        Return Me.GetFieldshort(Me.Item(Me.dt750_011.PassQuadroRPColumn), Me.dt750_011.PassQuadroRPColumn.ColumnName)
      End Get
      Set(ByVal Value As Int16)
        ' Same substring rule with a two-entry list, so only 0 and 1 are stored; any other value
        ' is refused with a message and leaves the column unchanged.
        If Not "0|1".Contains(CStr(Value.ToString)) Then
          MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna PassQuadroRP della tabella 750_011", CStr(Value.ToString)))
        Else
          Call Me.SetField(Of Int16)(Me.Item(Me.dt750_011.PassQuadroRPColumn), Value, Me.dt750_011.PassQuadroRPColumn.ColumnName)
        End If
      End Set
    End Property
    Public Property PassCreditiRU() As Int16
      Get
        Return Me.GetFieldshort(Me.Item(Me.dt750_011.PassCreditiRUColumn), Me.dt750_011.PassCreditiRUColumn.ColumnName)
      End Get
      Set(ByVal Value As Int16)
        ' Same 0|1 rule and the same behaviour on rejection as PassQuadroRP.
        If Not "0|1".Contains(CStr(Value.ToString)) Then
          MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna PassCreditiRU della tabella 750_011", CStr(Value.ToString)))
        Else
          Call Me.SetField(Of Int16)(Me.Item(Me.dt750_011.PassCreditiRUColumn), Value, Me.dt750_011.PassCreditiRUColumn.ColumnName)
        End If
      End Set
    End Property
    Public Property PassQuadroRM() As Int16
      Get
        Return Me.GetFieldshort(Me.Item(Me.dt750_011.PassQuadroRMColumn), Me.dt750_011.PassQuadroRMColumn.ColumnName)
      End Get
      Set(ByVal Value As Int16)
        ' Same 0|1 rule as PassQuadroRP; a refused value leaves the column unchanged.
        If Not "0|1".Contains(CStr(Value.ToString)) Then
          MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna PassQuadroRM della tabella 750_011", CStr(Value.ToString)))
        Else
          Call Me.SetField(Of Int16)(Me.Item(Me.dt750_011.PassQuadroRMColumn), Value, Me.dt750_011.PassQuadroRMColumn.ColumnName)
        End If
      End Set
    End Property
    Public Property CreaFro740() As Int16
      Get
        Return Me.GetFieldshort(Me.Item(Me.dt750_011.CreaFro740Column), Me.dt750_011.CreaFro740Column.ColumnName)
      End Get
      Set(ByVal Value As Int16)
        ' Same 0|1 rule as PassQuadroRP; a refused value leaves the column unchanged.
        If Not "0|1".Contains(CStr(Value.ToString)) Then
          MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna CreaFro740 della tabella 750_011", CStr(Value.ToString)))
        Else
          Call Me.SetField(Of Int16)(Me.Item(Me.dt750_011.CreaFro740Column), Value, Me.dt750_011.CreaFro740Column.ColumnName)
        End If
      End Set
    End Property
    ''' <summary>
    ''' Same read-write and read-only pair as MaggRedFabb: the parameterless getter always passes
    ''' False as the sign flag.
    ''' </summary>
    Public Property Reddito() As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.RedditoColumn), Me.dt750_011.RedditoColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Int64)
        Me.SetField(Of Int64)(Me.Item(Me.dt750_011.RedditoColumn), Value, Me.dt750_011.RedditoColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property Reddito(ByVal bolNegative As Boolean) As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.RedditoColumn), Me.dt750_011.RedditoColumn.ColumnName, bolNegative)
      End Get
    End Property
    Public Property ReddIrpef() As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.ReddIrpefColumn), Me.dt750_011.ReddIrpefColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Int64)
        Me.SetField(Of Int64)(Me.Item(Me.dt750_011.ReddIrpefColumn), Value, Me.dt750_011.ReddIrpefColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property ReddIrpef(ByVal bolNegative As Boolean) As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.ReddIrpefColumn), Me.dt750_011.ReddIrpefColumn.ColumnName, bolNegative)
      End Get
    End Property
    Public Property Riserve() As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.RiserveColumn), Me.dt750_011.RiserveColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Int64)
        Me.SetField(Of Int64)(Me.Item(Me.dt750_011.RiserveColumn), Value, Me.dt750_011.RiserveColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property Riserve(ByVal bolNegative As Boolean) As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.RiserveColumn), Me.dt750_011.RiserveColumn.ColumnName, bolNegative)
      End Get
    End Property
    Public Property RedMin() As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.RedMinColumn), Me.dt750_011.RedMinColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Int64)
        Me.SetField(Of Int64)(Me.Item(Me.dt750_011.RedMinColumn), Value, Me.dt750_011.RedMinColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property RedMin(ByVal bolNegative As Boolean) As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.RedMinColumn), Me.dt750_011.RedMinColumn.ColumnName, bolNegative)
      End Get
    End Property
    Public Property N14DiPeriodo() As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.N14DiPeriodoColumn), Me.dt750_011.N14DiPeriodoColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Int64)
        Me.SetField(Of Int64)(Me.Item(Me.dt750_011.N14DiPeriodoColumn), Value, Me.dt750_011.N14DiPeriodoColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property N14DiPeriodo(ByVal bolNegative As Boolean) As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.N14DiPeriodoColumn), Me.dt750_011.N14DiPeriodoColumn.ColumnName, bolNegative)
      End Get
    End Property
    Public Property N14Piena() As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.N14PienaColumn), Me.dt750_011.N14PienaColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Int64)
        Me.SetField(Of Int64)(Me.Item(Me.dt750_011.N14PienaColumn), Value, Me.dt750_011.N14PienaColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property N14Piena(ByVal bolNegative As Boolean) As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.N14PienaColumn), Me.dt750_011.N14PienaColumn.ColumnName, bolNegative)
      End Get
    End Property
    Public Property N14LavAut() As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.N14LavAutColumn), Me.dt750_011.N14LavAutColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Int64)
        Me.SetField(Of Int64)(Me.Item(Me.dt750_011.N14LavAutColumn), Value, Me.dt750_011.N14LavAutColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property N14LavAut(ByVal bolNegative As Boolean) As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.N14LavAutColumn), Me.dt750_011.N14LavAutColumn.ColumnName, bolNegative)
      End Get
    End Property
    Public Property RitAcc() As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.RitAccColumn), Me.dt750_011.RitAccColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Int64)
        Me.SetField(Of Int64)(Me.Item(Me.dt750_011.RitAccColumn), Value, Me.dt750_011.RitAccColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property RitAcc(ByVal bolNegative As Boolean) As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.RitAccColumn), Me.dt750_011.RitAccColumn.ColumnName, bolNegative)
      End Get
    End Property
    Public Property AltriCred() As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.AltriCredColumn), Me.dt750_011.AltriCredColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Int64)
        Me.SetField(Of Int64)(Me.Item(Me.dt750_011.AltriCredColumn), Value, Me.dt750_011.AltriCredColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property AltriCred(ByVal bolNegative As Boolean) As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.AltriCredColumn), Me.dt750_011.AltriCredColumn.ColumnName, bolNegative)
      End Get
    End Property
    Public Property CreImp_Tot() As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.CreImp_TotColumn), Me.dt750_011.CreImp_TotColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Int64)
        Me.SetField(Of Int64)(Me.Item(Me.dt750_011.CreImp_TotColumn), Value, Me.dt750_011.CreImp_TotColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property CreImp_Tot(ByVal bolNegative As Boolean) As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.CreImp_TotColumn), Me.dt750_011.CreImp_TotColumn.ColumnName, bolNegative)
      End Get
    End Property
    Public Property TassSep() As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.TassSepColumn), Me.dt750_011.TassSepColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Int64)
        Me.SetField(Of Int64)(Me.Item(Me.dt750_011.TassSepColumn), Value, Me.dt750_011.TassSepColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property TassSep(ByVal bolNegative As Boolean) As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.TassSepColumn), Me.dt750_011.TassSepColumn.ColumnName, bolNegative)
      End Get
    End Property
    Public Property TassSepAcc() As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.TassSepAccColumn), Me.dt750_011.TassSepAccColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Int64)
        Me.SetField(Of Int64)(Me.Item(Me.dt750_011.TassSepAccColumn), Value, Me.dt750_011.TassSepAccColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property TassSepAcc(ByVal bolNegative As Boolean) As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.TassSepAccColumn), Me.dt750_011.TassSepAccColumn.ColumnName, bolNegative)
      End Get
    End Property
    Public Property RedEstero() As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.RedEsteroColumn), Me.dt750_011.RedEsteroColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Int64)
        Me.SetField(Of Int64)(Me.Item(Me.dt750_011.RedEsteroColumn), Value, Me.dt750_011.RedEsteroColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property RedEstero(ByVal bolNegative As Boolean) As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.RedEsteroColumn), Me.dt750_011.RedEsteroColumn.ColumnName, bolNegative)
      End Get
    End Property
    Public Property ImpoEstero() As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.ImpoEsteroColumn), Me.dt750_011.ImpoEsteroColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Int64)
        Me.SetField(Of Int64)(Me.Item(Me.dt750_011.ImpoEsteroColumn), Value, Me.dt750_011.ImpoEsteroColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property ImpoEstero(ByVal bolNegative As Boolean) As Int64
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_011.ImpoEsteroColumn), Me.dt750_011.ImpoEsteroColumn.ColumnName, bolNegative)
      End Get
    End Property
  End Class

End Class
