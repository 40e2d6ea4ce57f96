Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase
Imports System.Data.SqlTypes

Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase

    Partial Public Class _BIL_088DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable

        Friend Sub New()
            MyBase.New("BIL_088")
            InitClass()
            MyBase.NomeDatabase = "BNSTUDIO"
            MyBase.YearForDbUnico = "0000"
            MyBase.Schema = ""
            MyBase.OrdineAggiornamento = 4
            MyBase.ProgramNs = "obbedor"
        End Sub

        Friend Sub New(ByVal table As System.Data.DataTable)
            ' Only the name is taken from the given table, and InitClass is not called, so this
            ' constructor defines no columns.
            MyBase.New(table.TableName)
            ' These persistence settings repeat those of the parameterless constructor; change
            ' both together.
            MyBase.NomeDatabase = "BNSTUDIO"
            MyBase.YearForDbUnico = "0000"
            MyBase.Schema = ""
            MyBase.OrdineAggiornamento = 4
            MyBase.ProgramNs = "obbedor"
        End Sub

    End Class
 End Class
