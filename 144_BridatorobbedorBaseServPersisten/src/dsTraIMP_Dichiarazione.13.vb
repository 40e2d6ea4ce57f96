Option Strict Off
Option Explicit On

Partial Public Class dsTraIMP_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _IMP_024Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Default form of the difference amount. Reading it passes False as the flag, so it
        ''' returns the same as ImpDiffArr(False).
        ''' </summary>
        Public Property ImpDiffArr As Decimal
            Get
                ' The cell value and the column name are passed together, so the helper gets both
                ' the value and the name of the column it came from.
                Return GetFieldDec(Me(dtIMP_024.ImpDiffArrColumn), dtIMP_024.ImpDiffArrColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                Me.SetField(Me(dtIMP_024.ImpDiffArrColumn), value, dtIMP_024.ImpDiffArrColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Read-only overload that hands the caller's flag to GetFieldDec. It has no setter, so
        ''' writes go through the parameterless property.
        ''' </summary>
        Public ReadOnly Property ImpDiffArr(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(dtIMP_024.ImpDiffArrColumn), dtIMP_024.ImpDiffArrColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Archive number, kept as text. Sys_NumArc, Sys_Identity and Sys_NumDic also close the
        ''' column list of the IMP_035 table, so a change to one of them here usually belongs there
        ''' as well.
        ''' </summary>
        Public Property Sys_NumArc As String
            Get
                Return GetFieldString(Me(dtIMP_024.Sys_NumArcColumn), dtIMP_024.Sys_NumArcColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(dtIMP_024.Sys_NumArcColumn), value, dtIMP_024.Sys_NumArcColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Read through GetFieldInt, so the value comes back as an Integer whatever the column
        ''' holds.
        ''' </summary>
        Public Property Sys_Identity As Integer
            Get
                Return GetFieldInt(Me(dtIMP_024.Sys_IdentityColumn), dtIMP_024.Sys_IdentityColumn.ColumnName)
            End Get
            Set(value As Integer)
                Me.SetField(Me(dtIMP_024.Sys_IdentityColumn), value, dtIMP_024.Sys_IdentityColumn.ColumnName)
            End Set
        End Property
        Public Property Sys_NumDic As Integer
            Get
                Return GetFieldInt(Me(dtIMP_024.Sys_NumDicColumn), dtIMP_024.Sys_NumDicColumn.ColumnName)
            End Get
            Set(value As Integer)
                Me.SetField(Me(dtIMP_024.Sys_NumDicColumn), value, dtIMP_024.Sys_NumDicColumn.ColumnName)
            End Set
        End Property
    End Class
    <System.Diagnostics.DebuggerStepThrough()>
    Partial Public Class _IMP_035DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable
        ''' <summary>
        ''' Names the table IMP_035 in the base constructor first, so InitClass runs against a table
        ''' that already has bridator name.
        ''' </summary>
        Friend Sub New()
            MyBase.New("IMP_035")
            Me.InitClass()

            ' The database name and the year both carry 2024 and have to change together when the
            ' table is moved to another tax year. The other constructor repeats the same four
            ' settings and must be kept in step with these.
            Me.NomeDatabase = "TELROTRO-2024"
            Me.YearForDbUnico = "2024" : Me.Schema = ""
            ' Sets this table's place in the save order. Both constructors use 3.
            Me.OrdineAggiornamento = 3
            Me.ProgramNs = "obbedor"
        End Sub
        ''' <summary>
        ''' Unlike the parameterless constructor, this one does not call InitClass and takes only
        ''' the table name from the given table, so none of that table's columns or rows are copied
        ''' here. Passing Nothing fails with a NullReferenceException when TableName is read, before
        ''' the base constructor runs.
        ''' </summary>
        Friend Sub New(ByVal table As System.Data.DataTable)
            MyBase.New(table.TableName)

            ' Same database, year, schema and order values as the parameterless constructor; an
            ' edit to one set belongs in the other.
            Me.NomeDatabase = "TELROTRO-2024"
            Me.YearForDbUnico = "2024" : Me.Schema = ""
            Me.OrdineAggiornamento = 3
            Me.ProgramNs = "obbedor"
        End Sub
    End Class ' Classe DataTable tipizzata

End Class
