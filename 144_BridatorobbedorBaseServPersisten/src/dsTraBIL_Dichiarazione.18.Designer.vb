Option Strict Off
Option Explicit On

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_006DataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements Global.System.Collections.IEnumerable
        
        Friend Sub New()
            MyBase.New("BIL_006")
            Me.InitClass()
            MyBase.NomeDatabase = "BNSTUDIO"
            MyBase.YearForDbUnico = "0000"
            MyBase.Schema = ""
            MyBase.OrdineAggiornamento = 2
            MyBase.ProgramNs = "obbedor"
        End Sub
        
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table.TableName)
            MyBase.NomeDatabase = "BNSTUDIO"
            MyBase.YearForDbUnico = "0000"
            MyBase.Schema = ""
            MyBase.OrdineAggiornamento = 2
            MyBase.ProgramNs = "obbedor"
        End Sub
        
    End Class
    
End Class
