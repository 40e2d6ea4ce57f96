Option Strict Off
Option Explicit On

Imports System.Data
Imports System.Collections

Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase

#Region " BIL_005DataTable "
    Partial Public Class _BIL_005DataTable
        Inherits DataTableBase
        Implements IEnumerable

        Friend Sub New()
            MyBase.New("BIL_005")
            InitClass()
            ' Both constructors repeat these settings; keep them identical so tables built either
            ' way share database, schema and update order.
            Me.NomeDatabase = "BNSTUDIO"
            Me.YearForDbUnico = "0000"
            Me.Schema = ""
            Me.OrdineAggiornamento = 1
            Me.ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' Only the source table's name is taken, and InitClass is not called here.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            Me.NomeDatabase = "BNSTUDIO"
            Me.YearForDbUnico = "0000"
            Me.Schema = ""
            Me.OrdineAggiornamento = 1
            Me.ProgramNs = "obbedor"
        End Sub

    End Class
#End Region

End Class
