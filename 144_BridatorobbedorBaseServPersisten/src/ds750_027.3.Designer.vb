Partial Public Class ds750_027
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_027DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable

        Friend Sub New()
            MyBase.New("750_027")
            InitClass()
            NomeDatabase = "BNSTUDIO-2024"
            YearForDbUnico = "2024"
            Schema = ""
            OrdineAggiornamento = 0
            ProgramNs = "obbedor"
        End Sub

        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            NomeDatabase = "BNSTUDIO-2024"
            YearForDbUnico = "2024"
            Schema = ""
            OrdineAggiornamento = 0
            ProgramNs = "obbedor"
        End Sub

    End Class
End Class
