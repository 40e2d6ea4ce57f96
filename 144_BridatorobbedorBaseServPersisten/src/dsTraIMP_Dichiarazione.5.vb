Partial Public Class dsTraIMP_Dichiarazione
  Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

  Partial Public Class _IMP_001Row
    Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

    ''' <summary>
    ''' Each property reads and writes bridator column through the base helpers, passing the column
    ''' name along with the value. Unlike VariazioneCodFis, the plain setters store whatever they
    ''' receive without a range check.
    ''' </summary>
    Public Property RegioneOld As String
      Get
        Return GetFieldString(Me(dtIMP_001.RegioneOldColumn), dtIMP_001.RegioneOldColumn.ColumnName)
      End Get
      Set(value As String)
        Me.SetField(Me(dtIMP_001.RegioneOldColumn), value, dtIMP_001.RegioneOldColumn.ColumnName)
      End Set
    End Property

    Public Property ImpConOld As String
      Get
        Return GetFieldString(Me(dtIMP_001.ImpConOldColumn), dtIMP_001.ImpConOldColumn.ColumnName)
      End Get
      Set(value As String)
        Me.SetField(Me(dtIMP_001.ImpConOldColumn), value, dtIMP_001.ImpConOldColumn.ColumnName)
      End Set
    End Property

    Public Property CodAttOld As String
      Get
        Return GetFieldString(Me(dtIMP_001.CodAttOldColumn), dtIMP_001.CodAttOldColumn.ColumnName)
      End Get
      Set(value As String)
        Me.SetField(Me(dtIMP_001.CodAttOldColumn), value, dtIMP_001.CodAttOldColumn.ColumnName)
      End Set
    End Property

    Public Property DesAttOld As String
      Get
        Return GetFieldString(Me(dtIMP_001.DesAttOldColumn), dtIMP_001.DesAttOldColumn.ColumnName)
      End Get
      Set(value As String)
        Me.SetField(Me(dtIMP_001.DesAttOldColumn), value, dtIMP_001.DesAttOldColumn.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' Short properties go through GetFieldShort and accept only values that fit a Short. Wider
    ''' numbers must be converted by the caller before assignment.
    ''' </summary>
    Public Property CalcDispIrapOld As Short
      Get
        Return GetFieldShort(Me(dtIMP_001.CalcDispIrapOldColumn), dtIMP_001.CalcDispIrapOldColumn.ColumnName)
      End Get
      Set(value As Short)
        Me.SetField(Me(dtIMP_001.CalcDispIrapOldColumn), value, dtIMP_001.CalcDispIrapOldColumn.ColumnName)
      End Set
    End Property

    Public Property CodSogOld As Short
      Get
        Return GetFieldShort(Me(dtIMP_001.CodSogOldColumn), dtIMP_001.CodSogOldColumn.ColumnName)
      End Get
      Set(value As Short)
        Me.SetField(Me(dtIMP_001.CodSogOldColumn), value, dtIMP_001.CodSogOldColumn.ColumnName)
      End Set
    End Property

    Public Property DispIrapOld As String
      Get
        Return GetFieldString(Me(dtIMP_001.DispIrapOldColumn), dtIMP_001.DispIrapOldColumn.ColumnName)
      End Get
      Set(value As String)
        Me.SetField(Me(dtIMP_001.DispIrapOldColumn), value, dtIMP_001.DispIrapOldColumn.ColumnName)
      End Set
    End Property

    Public Property EditCampiCol As String
      Get
        Return GetFieldString(Me(dtIMP_001.EditCampiColColumn), dtIMP_001.EditCampiColColumn.ColumnName)
      End Get
      Set(value As String)
        Me.SetField(Me(dtIMP_001.EditCampiColColumn), value, dtIMP_001.EditCampiColColumn.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' This is the only property of the row whose setter restricts the value to the entries of
    ''' bridator combo.
    ''' </summary>
    Public Property VariazioneCodFis As Short
      Get
        Return GetFieldShort(Me(dtIMP_001.VariazioneCodFisColumn), dtIMP_001.VariazioneCodFisColumn.ColumnName)
      End Get
      Set(value As Short)
        ' The check is a substring match on the text of the value, not a comparison against a
        ' list. For a Short only 0 and 1 pass, because "-1", "10" and similar strings do not
        ' occur in "0|1". If the list is extended, every substring becomes allowed too. For
        ' example, "0|1|12" would also accept 2.
        If Not "0|1".Contains(value.ToString) Then
          ' A rejected value only shows a modal message and returns. No exception reaches the
          ' caller, and the column keeps whatever it held before. A caller cannot tell from the
          ' setter alone that the assignment was dropped.
          MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna VariazioneCodFis della tabella IMP_001", value.ToString))
        Else
          Me.SetField(Me(dtIMP_001.VariazioneCodFisColumn), value, dtIMP_001.VariazioneCodFisColumn.ColumnName)
        End If
      End Set
    End Property

    Public Property StatoDivPost As Short
      Get
        Return GetFieldShort(Me(dtIMP_001.StatoDivPostColumn), dtIMP_001.StatoDivPostColumn.ColumnName)
      End Get
      Set(value As Short)
        Me.SetField(Me(dtIMP_001.StatoDivPostColumn), value, dtIMP_001.StatoDivPostColumn.ColumnName)
      End Set
    End Property

    Public Property SocInCorso As String
      Get
        Return GetFieldString(Me(dtIMP_001.SocInCorsoColumn), dtIMP_001.SocInCorsoColumn.ColumnName)
      End Get
      Set(value As String)
        Me.SetField(Me(dtIMP_001.SocInCorsoColumn), value, dtIMP_001.SocInCorsoColumn.ColumnName)
      End Set
    End Property

    Public Property MaggiorazioneIres As String
      Get
        Return GetFieldString(Me(dtIMP_001.MaggiorazioneIresColumn), dtIMP_001.MaggiorazioneIresColumn.ColumnName)
      End Get
      Set(value As String)
        Me.SetField(Me(dtIMP_001.MaggiorazioneIresColumn), value, dtIMP_001.MaggiorazioneIresColumn.ColumnName)
      End Set
    End Property

    Public Property MaggiIresAnnoPrec As String
      Get
        Return GetFieldString(Me(dtIMP_001.MaggiIresAnnoPrecColumn), dtIMP_001.MaggiIresAnnoPrecColumn.ColumnName)
      End Get
      Set(value As String)
        Me.SetField(Me(dtIMP_001.MaggiIresAnnoPrecColumn), value, dtIMP_001.MaggiIresAnnoPrecColumn.ColumnName)
      End Set
    End Property

    Public Property CollImmobiliDis As String
      Get
        Return GetFieldString(Me(dtIMP_001.CollImmobiliDisColumn), dtIMP_001.CollImmobiliDisColumn.ColumnName)
      End Get
      Set(value As String)
        Me.SetField(Me(dtIMP_001.CollImmobiliDisColumn), value, dtIMP_001.CollImmobiliDisColumn.ColumnName)
      End Set
    End Property

    Public Property MailInviataRiep As String
      Get
        Return GetFieldString(Me(dtIMP_001.MailInviataRiepColumn), dtIMP_001.MailInviataRiepColumn.ColumnName)
      End Get
      Set(value As String)
        Me.SetField(Me(dtIMP_001.MailInviataRiepColumn), value, dtIMP_001.MailInviataRiepColumn.ColumnName)
      End Set
    End Property

    Public Property NonResidente As String
      Get
        Return GetFieldString(Me(dtIMP_001.NonResidenteColumn), dtIMP_001.NonResidenteColumn.ColumnName)
      End Get
      Set(value As String)
        Me.SetField(Me(dtIMP_001.NonResidenteColumn), value, dtIMP_001.NonResidenteColumn.ColumnName)
      End Set
    End Property

    Public Property StabOrg As String
      Get
        Return GetFieldString(Me(dtIMP_001.StabOrgColumn), dtIMP_001.StabOrgColumn.ColumnName)
      End Get
      Set(value As String)
        Me.SetField(Me(dtIMP_001.StabOrgColumn), value, dtIMP_001.StabOrgColumn.ColumnName)
      End Set
    End Property

    Public Property ImpresaSociale As String
      Get
        Return GetFieldString(Me(dtIMP_001.ImpresaSocialeColumn), dtIMP_001.ImpresaSocialeColumn.ColumnName)
      End Get
      Set(value As String)
        Me.SetField(Me(dtIMP_001.ImpresaSocialeColumn), value, dtIMP_001.ImpresaSocialeColumn.ColumnName)
      End Set
    End Property

    Public Property CodCafCassFisc As String
      Get
        Return GetFieldString(Me(dtIMP_001.CodCafCassFiscColumn), dtIMP_001.CodCafCassFiscColumn.ColumnName)
      End Get
      Set(value As String)
        Me.SetField(Me(dtIMP_001.CodCafCassFiscColumn), value, dtIMP_001.CodCafCassFiscColumn.ColumnName)
      End Set
    End Property

    Public Property AddIRES As Short
      Get
        Return GetFieldShort(Me(dtIMP_001.AddIRESColumn), dtIMP_001.AddIRESColumn.ColumnName)
      End Get
      Set(value As Short)
        Me.SetField(Me(dtIMP_001.AddIRESColumn), value, dtIMP_001.AddIRESColumn.ColumnName)
      End Set
    End Property

    Public Property ContMagg As Short
      Get
        Return GetFieldShort(Me(dtIMP_001.ContMaggColumn), dtIMP_001.ContMaggColumn.ColumnName)
      End Get
      Set(value As Short)
        Me.SetField(Me(dtIMP_001.ContMaggColumn), value, dtIMP_001.ContMaggColumn.ColumnName)
      End Set
    End Property

    Public Property AddIRESNew As String
      Get
        Return GetFieldString(Me(dtIMP_001.AddIRESNewColumn), dtIMP_001.AddIRESNewColumn.ColumnName)
      End Get
      Set(value As String)
        Me.SetField(Me(dtIMP_001.AddIRESNewColumn), value, dtIMP_001.AddIRESNewColumn.ColumnName)
      End Set
    End Property

    Public Property NoContPrimaNota As String
      Get
        Return GetFieldString(Me(dtIMP_001.NoContPrimaNotaColumn), dtIMP_001.NoContPrimaNotaColumn.ColumnName)
      End Get
      Set(value As String)
        Me.SetField(Me(dtIMP_001.NoContPrimaNotaColumn), value, dtIMP_001.NoContPrimaNotaColumn.ColumnName)
      End Set
    End Property

    Public Property Sys_NumArc As String
      Get
        Return GetFieldString(Me(dtIMP_001.Sys_NumArcColumn), dtIMP_001.Sys_NumArcColumn.ColumnName)
      End Get
      Set(value As String)
        Me.SetField(Me(dtIMP_001.Sys_NumArcColumn), value, dtIMP_001.Sys_NumArcColumn.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' Sys_Identity is read and written as an Integer through GetFieldInt, while Sys_NumArc is
    ''' handled as a String.
    ''' </summary>
    Public Property Sys_Identity As Integer
      Get
        Return GetFieldInt(Me(dtIMP_001.Sys_IdentityColumn), dtIMP_001.Sys_IdentityColumn.ColumnName)
      End Get
      Set(value As Integer)
        Me.SetField(Me(dtIMP_001.Sys_IdentityColumn), value, dtIMP_001.Sys_IdentityColumn.ColumnName)
      End Set
    End Property

    Public Function GetIMP_035Rows() As _IMP_035Row()
      ' The relation is looked up by bridator exact name, so renaming a relation on the table breaks
      ' this call. The cast succeeds only if the child table builds bridator row arrays as
      ' _IMP_035Row(). A plain DataRow() array makes CType throw an InvalidCastException. A row
      ' with no children gives an empty array.
      Return CType(Me.GetChildRows(Me.Table.ChildRelations("IMP_001IMP_035")), _IMP_035Row())
    End Function
    Public Function GetIMP_044Rows() As _IMP_044Row()
      ' Same rule as GetIMP_035Rows: the name must match the relation exactly, and the child
      ' array must really be of the typed row class.
      Return CType(Me.GetChildRows(Me.Table.ChildRelations("IMP_001IMP_044")), _IMP_044Row())
    End Function
    Public Function GetIMP_072Rows() As _IMP_072Row()
      ' Same rule as GetIMP_035Rows, for the IMP_001IMP_072 relation.
      Return CType(Me.GetChildRows(Me.Table.ChildRelations("IMP_001IMP_072")), _IMP_072Row())
    End Function
    Public Function GetIMP_088Rows() As _IMP_088Row()
      ' Same rule as GetIMP_035Rows, for the IMP_001IMP_088 relation.
      Return CType(Me.GetChildRows(Me.Table.ChildRelations("IMP_001IMP_088")), _IMP_088Row())
    End Function
  End Class

  <System.Diagnostics.DebuggerStepThrough()>
  Partial Public Class _IMP_016DataTable
    Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
    Implements System.Collections.IEnumerable

    Friend Sub New()
      MyBase.New("IMP_016")
      ' InitClass runs after the base constructor but before the settings below are assigned.
      ' Anything it does cannot yet see NomeDatabase, YearForDbUnico, Schema,
      ' OrdineAggiornamento or ProgramNs.
      InitClass()
      ' The year in the database name and YearForDbUnico carry the same year. Keep them in step
      ' when either changes.
      NomeDatabase = "BNSTUDIO-2024"
      YearForDbUnico = "2024"
      Schema = ""
      OrdineAggiornamento = 1
      ProgramNs = "obbedor"
    End Sub

    ''' <summary>
    ''' Only the name of the given table is passed to the base constructor. Unlike the
    ''' parameterless constructor, InitClass is not called here, so the dc column fields are not
    ''' set up by this constructor. A Nothing table throws when TableName is read.
    ''' </summary>
    Friend Sub New(table As System.Data.DataTable)
      MyBase.New(table.TableName)
      ' These five settings repeat the ones in the parameterless constructor. A change to the
      ' database name, year, schema, update order or program namespace must be made in both
      ' places, or the two ways of building the table will disagree.
      NomeDatabase = "BNSTUDIO-2024"
      YearForDbUnico = "2024"
      Schema = ""
      OrdineAggiornamento = 1
      ProgramNs = "obbedor"
    End Sub

  End Class
End Class
