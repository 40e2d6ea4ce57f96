Option Explicit On
Option Infer Off

Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsAnagrafica750
    Inherits DataSetBase

    Partial Public Class _750_088DataTable
        Inherits DataTableBase

        Implements System.Collections.IEnumerable

        Friend Sub New()
            MyBase.New("750_088")
            Call InitClass()
            NomeDatabase = "BNSTUDIO-2024"
            YearForDbUnico = "2024"
            Schema = ""
            OrdineAggiornamento = 1
            ProgramNs = "obbedor"
        End Sub
        Friend Sub New(ByVal table As System.Data.DataTable)
            MyBase.New(table.TableName)
            NomeDatabase = "BNSTUDIO-2024"
            YearForDbUnico = "2024"
            Schema = ""
            OrdineAggiornamento = 1
            ProgramNs = "obbedor"
        End Sub

    End Class
End Class
