Option Strict Off
Option Explicit On

Partial Public Class dsAnagrafica750
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_088Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLst_CompAnnoNo.
        '''</summary>
        Public Property ChkLst_CompAnnoNo() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_CompAnnoNoColumn), Me.dt750_088.ChkLst_CompAnnoNoColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLst_CompAnnoNoColumn), value, Me.dt750_088.ChkLst_CompAnnoNoColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLst_ConF24SalYes.
        '''</summary>
        Public Property ChkLst_ConF24SalYes() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ConF24SalYesColumn), Me.dt750_088.ChkLst_ConF24SalYesColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLst_ConF24SalYesColumn), value, Me.dt750_088.ChkLst_ConF24SalYesColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLst_ConF24SalNo.
        '''</summary>
        Public Property ChkLst_ConF24SalNo() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ConF24SalNoColumn), Me.dt750_088.ChkLst_ConF24SalNoColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLst_ConF24SalNoColumn), value, Me.dt750_088.ChkLst_ConF24SalNoColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLst_ConF24AccYes.
        '''</summary>
        Public Property ChkLst_ConF24AccYes() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ConF24AccYesColumn), Me.dt750_088.ChkLst_ConF24AccYesColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLst_ConF24AccYesColumn), value, Me.dt750_088.ChkLst_ConF24AccYesColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLst_ConF24AccNo.
        '''</summary>
        Public Property ChkLst_ConF24AccNo() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ConF24AccNoColumn), Me.dt750_088.ChkLst_ConF24AccNoColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLst_ConF24AccNoColumn), value, Me.dt750_088.ChkLst_ConF24AccNoColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLst_RitenSubYes.
        '''</summary>
        Public Property ChkLst_RitenSubYes() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_RitenSubYesColumn), Me.dt750_088.ChkLst_RitenSubYesColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLst_RitenSubYesColumn), value, Me.dt750_088.ChkLst_RitenSubYesColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLst_RitenSubNo.
        '''</summary>
        Public Property ChkLst_RitenSubNo() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_RitenSubNoColumn), Me.dt750_088.ChkLst_RitenSubNoColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLst_RitenSubNoColumn), value, Me.dt750_088.ChkLst_RitenSubNoColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLst_CreImpIndYes.
        '''</summary>
        Public Property ChkLst_CreImpIndYes() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_CreImpIndYesColumn), Me.dt750_088.ChkLst_CreImpIndYesColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLst_CreImpIndYesColumn), value, Me.dt750_088.ChkLst_CreImpIndYesColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLst_CreImpIndNo.
        '''</summary>
        Public Property ChkLst_CreImpIndNo() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_CreImpIndNoColumn), Me.dt750_088.ChkLst_CreImpIndNoColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLst_CreImpIndNoColumn), value, Me.dt750_088.ChkLst_CreImpIndNoColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLst_PerdPregYes.
        '''</summary>
        Public Property ChkLst_PerdPregYes() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_PerdPregYesColumn), Me.dt750_088.ChkLst_PerdPregYesColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLst_PerdPregYesColumn), value, Me.dt750_088.ChkLst_PerdPregYesColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLst_PerdPregNo.
        '''</summary>
        Public Property ChkLst_PerdPregNo() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_PerdPregNoColumn), Me.dt750_088.ChkLst_PerdPregNoColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLst_PerdPregNoColumn), value, Me.dt750_088.ChkLst_PerdPregNoColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLst_UtiPerPreYes.
        '''</summary>
        Public Property ChkLst_UtiPerPreYes() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_UtiPerPreYesColumn), Me.dt750_088.ChkLst_UtiPerPreYesColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLst_UtiPerPreYesColumn), value, Me.dt750_088.ChkLst_UtiPerPreYesColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLst_UtiPerPreNo.
        '''</summary>
        Public Property ChkLst_UtiPerPreNo() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_UtiPerPreNoColumn), Me.dt750_088.ChkLst_UtiPerPreNoColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLst_UtiPerPreNoColumn), value, Me.dt750_088.ChkLst_UtiPerPreNoColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLst_ContrPosYes.
        '''</summary>
        Public Property ChkLst_ContrPosYes() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ContrPosYesColumn), Me.dt750_088.ChkLst_ContrPosYesColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLst_ContrPosYesColumn), value, Me.dt750_088.ChkLst_ContrPosYesColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLst_ContrPosNo.
        '''</summary>
        Public Property ChkLst_ContrPosNo() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ContrPosNoColumn), Me.dt750_088.ChkLst_ContrPosNoColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLst_ContrPosNoColumn), value, Me.dt750_088.ChkLst_ContrPosNoColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLst_VistoConYes.
        '''</summary>
        Public Property ChkLst_VistoConYes() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_VistoConYesColumn), Me.dt750_088.ChkLst_VistoConYesColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLst_VistoConYesColumn), value, Me.dt750_088.ChkLst_VistoConYesColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLst_VistoConNo.
        '''</summary>
        Public Property ChkLst_VistoConNo() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_VistoConNoColumn), Me.dt750_088.ChkLst_VistoConNoColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLst_VistoConNoColumn), value, Me.dt750_088.ChkLst_VistoConNoColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: DatChkLst_Redd.
        '''</summary>
        Public Property DatChkLst_Redd() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.DatChkLst_ReddColumn), Me.dt750_088.DatChkLst_ReddColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.DatChkLst_ReddColumn), value, Me.dt750_088.DatChkLst_ReddColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLstI_LibriContYes.
        '''</summary>
        Public Property ChkLstI_LibriContYes() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLstI_LibriContYesColumn), Me.dt750_088.ChkLstI_LibriContYesColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLstI_LibriContYesColumn), value, Me.dt750_088.ChkLstI_LibriContYesColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLstI_LibriContNo.
        '''</summary>
        Public Property ChkLstI_LibriContNo() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLstI_LibriContNoColumn), Me.dt750_088.ChkLstI_LibriContNoColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLstI_LibriContNoColumn), value, Me.dt750_088.ChkLstI_LibriContNoColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLstI_LibroGiorYes.
        '''</summary>
        Public Property ChkLstI_LibroGiorYes() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLstI_LibroGiorYesColumn), Me.dt750_088.ChkLstI_LibroGiorYesColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLstI_LibroGiorYesColumn), value, Me.dt750_088.ChkLstI_LibroGiorYesColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLstI_LibroGiorNo.
        '''</summary>
        Public Property ChkLstI_LibroGiorNo() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLstI_LibroGiorNoColumn), Me.dt750_088.ChkLstI_LibroGiorNoColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLstI_LibroGiorNoColumn), value, Me.dt750_088.ChkLstI_LibroGiorNoColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLstI_RegBeniYes.
        '''</summary>
        Public Property ChkLstI_RegBeniYes() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLstI_RegBeniYesColumn), Me.dt750_088.ChkLstI_RegBeniYesColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLstI_RegBeniYesColumn), value, Me.dt750_088.ChkLstI_RegBeniYesColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLstI_RegBeniNo.
        '''</summary>
        Public Property ChkLstI_RegBeniNo() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLstI_RegBeniNoColumn), Me.dt750_088.ChkLstI_RegBeniNoColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLstI_RegBeniNoColumn), value, Me.dt750_088.ChkLstI_RegBeniNoColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLstI_LibroInveYes.
        '''</summary>
        Public Property ChkLstI_LibroInveYes() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLstI_LibroInveYesColumn), Me.dt750_088.ChkLstI_LibroInveYesColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLstI_LibroInveYesColumn), value, Me.dt750_088.ChkLstI_LibroInveYesColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLstI_LibroInveNo.
        '''</summary>
        Public Property ChkLstI_LibroInveNo() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLstI_LibroInveNoColumn), Me.dt750_088.ChkLstI_LibroInveNoColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLstI_LibroInveNoColumn), value, Me.dt750_088.ChkLstI_LibroInveNoColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLstI_ScritContYes.
        '''</summary>
        Public Property ChkLstI_ScritContYes() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLstI_ScritContYesColumn), Me.dt750_088.ChkLstI_ScritContYesColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLstI_ScritContYesColumn), value, Me.dt750_088.ChkLstI_ScritContYesColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLstI_ScritContNo.
        '''</summary>
        Public Property ChkLstI_ScritContNo() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLstI_ScritContNoColumn), Me.dt750_088.ChkLstI_ScritContNoColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLstI_ScritContNoColumn), value, Me.dt750_088.ChkLstI_ScritContNoColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLstI_RegScrittYes.
        '''</summary>
        Public Property ChkLstI_RegScrittYes() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLstI_RegScrittYesColumn), Me.dt750_088.ChkLstI_RegScrittYesColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLstI_RegScrittYesColumn), value, Me.dt750_088.ChkLstI_RegScrittYesColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLstI_RegScrittNo.
        '''</summary>
        Public Property ChkLstI_RegScrittNo() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLstI_RegScrittNoColumn), Me.dt750_088.ChkLstI_RegScrittNoColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLstI_RegScrittNoColumn), value, Me.dt750_088.ChkLstI_RegScrittNoColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLstI_DepBilYes.
        '''</summary>
        Public Property ChkLstI_DepBilYes() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLstI_DepBilYesColumn), Me.dt750_088.ChkLstI_DepBilYesColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLstI_DepBilYesColumn), value, Me.dt750_088.ChkLstI_DepBilYesColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLstI_DepBilNo.
        '''</summary>
        Public Property ChkLstI_DepBilNo() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLstI_DepBilNoColumn), Me.dt750_088.ChkLstI_DepBilNoColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLstI_DepBilNoColumn), value, Me.dt750_088.ChkLstI_DepBilNoColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents strongly named property of System.DataColumn for column: ChkLstI_BilIrapYes.
        '''</summary>
        Public Property ChkLstI_BilIrapYes() As String
            Get
                    Return Me.GetFieldString(Me(Me.dt750_088.ChkLstI_BilIrapYesColumn), Me.dt750_088.ChkLstI_BilIrapYesColumn.ColumnName)
            End Get
            Set
                    Me.SetField(Me(Me.dt750_088.ChkLstI_BilIrapYesColumn), value, Me.dt750_088.ChkLstI_BilIrapYesColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
