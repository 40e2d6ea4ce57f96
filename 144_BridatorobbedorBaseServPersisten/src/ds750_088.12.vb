Option Strict Off
Option Explicit On

Imports System
Imports System.Data

Imports Bridator.Framework.Base.Serv_DefBase


Partial Public Class ds750_088
    Inherits DataSetBase

    Partial Public Class _750_088Row
        Inherits DataRowBase

#Region "Proprieta"
#Region "DecChkLst_CvrConF24SalNo"
        ''' <summary>
        ''' Each checklist answer is held as two separate columns, one Yes and one No. A setter
        ''' writes only bridator own column, so setting one of a pair leaves the other unchanged. Callers
        ''' that record a single answer must set both columns.
        ''' </summary>
        Public Property ChkLst_ConF24SalNo() As String
            Get
                ' The column object and bridator ColumnName are both taken from the same table column,
                ' so renaming a column keeps the two arguments in step. Reads go through
                ' GetFieldString instead of casting Item, so every property in this row handles a
                ' stored value in the same way.
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLst_ConF24SalNoColumn), Me.dt750_088.ChkLst_ConF24SalNoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' No setter in this class writes Item directly. Each passes the current cell, the
                ' new value and the column name to SetField. Keep any new column on this same path
                ' so that every field is written the same way.
                Me.SetField(Me.Item(Me.dt750_088.ChkLst_ConF24SalNoColumn), Value, Me.dt750_088.ChkLst_ConF24SalNoColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLst_CvrConF24AccYes"
        ''' <summary>
        ''' ConF24AccYes and ConF24AccNo are independent columns. This row does not tie them
        ''' together, so both may be filled, or both left unset, at the same time.
        ''' </summary>
        Public Property ChkLst_ConF24AccYes() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLst_ConF24AccYesColumn), Me.dt750_088.ChkLst_ConF24AccYesColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLst_ConF24AccYesColumn), Value, Me.dt750_088.ChkLst_ConF24AccYesColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLst_CvrConF24AccNo"
        Public Property ChkLst_ConF24AccNo() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLst_ConF24AccNoColumn), Me.dt750_088.ChkLst_ConF24AccNoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLst_ConF24AccNoColumn), Value, Me.dt750_088.ChkLst_ConF24AccNoColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLst_CvrRitenSubYes"
        Public Property ChkLst_RitenSubYes() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLst_RitenSubYesColumn), Me.dt750_088.ChkLst_RitenSubYesColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLst_RitenSubYesColumn), Value, Me.dt750_088.ChkLst_RitenSubYesColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLst_CvrRitenSubNo"
        Public Property ChkLst_RitenSubNo() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLst_RitenSubNoColumn), Me.dt750_088.ChkLst_RitenSubNoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLst_RitenSubNoColumn), Value, Me.dt750_088.ChkLst_RitenSubNoColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLst_CvrCreImpIndYes"
        Public Property ChkLst_CreImpIndYes() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLst_CreImpIndYesColumn), Me.dt750_088.ChkLst_CreImpIndYesColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLst_CreImpIndYesColumn), Value, Me.dt750_088.ChkLst_CreImpIndYesColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLst_CvrCreImpIndNo"
        Public Property ChkLst_CreImpIndNo() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLst_CreImpIndNoColumn), Me.dt750_088.ChkLst_CreImpIndNoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLst_CreImpIndNoColumn), Value, Me.dt750_088.ChkLst_CreImpIndNoColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLst_CvrPerdPregYes"
        Public Property ChkLst_PerdPregYes() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLst_PerdPregYesColumn), Me.dt750_088.ChkLst_PerdPregYesColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLst_PerdPregYesColumn), Value, Me.dt750_088.ChkLst_PerdPregYesColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLst_CvrPerdPregNo"
        Public Property ChkLst_PerdPregNo() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLst_PerdPregNoColumn), Me.dt750_088.ChkLst_PerdPregNoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLst_PerdPregNoColumn), Value, Me.dt750_088.ChkLst_PerdPregNoColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLst_CvrUtiPerPreYes"
        Public Property ChkLst_UtiPerPreYes() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLst_UtiPerPreYesColumn), Me.dt750_088.ChkLst_UtiPerPreYesColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLst_UtiPerPreYesColumn), Value, Me.dt750_088.ChkLst_UtiPerPreYesColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLst_CvrUtiPerPreNo"
        Public Property ChkLst_UtiPerPreNo() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLst_UtiPerPreNoColumn), Me.dt750_088.ChkLst_UtiPerPreNoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLst_UtiPerPreNoColumn), Value, Me.dt750_088.ChkLst_UtiPerPreNoColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLst_CvrContrPosYes"
        Public Property ChkLst_ContrPosYes() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLst_ContrPosYesColumn), Me.dt750_088.ChkLst_ContrPosYesColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLst_ContrPosYesColumn), Value, Me.dt750_088.ChkLst_ContrPosYesColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLst_CvrContrPosNo"
        Public Property ChkLst_ContrPosNo() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLst_ContrPosNoColumn), Me.dt750_088.ChkLst_ContrPosNoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLst_ContrPosNoColumn), Value, Me.dt750_088.ChkLst_ContrPosNoColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLst_CvrVistoConYes"
        Public Property ChkLst_VistoConYes() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLst_VistoConYesColumn), Me.dt750_088.ChkLst_VistoConYesColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLst_VistoConYesColumn), Value, Me.dt750_088.ChkLst_VistoConYesColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLst_CvrVistoConNo"
        Public Property ChkLst_VistoConNo() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLst_VistoConNoColumn), Me.dt750_088.ChkLst_VistoConNoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLst_VistoConNoColumn), Value, Me.dt750_088.ChkLst_VistoConNoColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLst_Redd"
        ''' <summary>
        ''' The checklist date is held as a String. It is stored and returned as text with no
        ''' parsing or format check here, so callers choose the format and convert it themselves.
        ''' The region label reads DecChkLst_Redd, but the property is DatChkLst_Redd.
        ''' </summary>
        Public Property DatChkLst_Redd() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.DatChkLst_ReddColumn), Me.dt750_088.DatChkLst_ReddColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.DatChkLst_ReddColumn), Value, Me.dt750_088.DatChkLst_ReddColumn.ColumnName)
            End Set
        End Property


#End Region

#Region "DecChkLstI_LibriContYes"
        ''' <summary>
        ''' From here on, the properties carry the ChkLstI_ prefix and cover the accounting books.
        ''' They follow the same Yes/No column pattern and use the same table reference as the tax
        ''' questions above.
        ''' </summary>
        Public Property ChkLstI_LibriContYes() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLstI_LibriContYesColumn), Me.dt750_088.ChkLstI_LibriContYesColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLstI_LibriContYesColumn), Value, Me.dt750_088.ChkLstI_LibriContYesColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLstI_LibriContNo"
        Public Property ChkLstI_LibriContNo() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLstI_LibriContNoColumn), Me.dt750_088.ChkLstI_LibriContNoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLstI_LibriContNoColumn), Value, Me.dt750_088.ChkLstI_LibriContNoColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLstI_LibroGiorYes"
        Public Property ChkLstI_LibroGiorYes() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLstI_LibroGiorYesColumn), Me.dt750_088.ChkLstI_LibroGiorYesColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLstI_LibroGiorYesColumn), Value, Me.dt750_088.ChkLstI_LibroGiorYesColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLstI_LibroGiorNo"
        Public Property ChkLstI_LibroGiorNo() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLstI_LibroGiorNoColumn), Me.dt750_088.ChkLstI_LibroGiorNoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLstI_LibroGiorNoColumn), Value, Me.dt750_088.ChkLstI_LibroGiorNoColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLstI_RegBeniYes"
        Public Property ChkLstI_RegBeniYes() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLstI_RegBeniYesColumn), Me.dt750_088.ChkLstI_RegBeniYesColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLstI_RegBeniYesColumn), Value, Me.dt750_088.ChkLstI_RegBeniYesColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLstI_RegBeniNo"
        Public Property ChkLstI_RegBeniNo() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLstI_RegBeniNoColumn), Me.dt750_088.ChkLstI_RegBeniNoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLstI_RegBeniNoColumn), Value, Me.dt750_088.ChkLstI_RegBeniNoColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLstI_LibroInveYes"
        Public Property ChkLstI_LibroInveYes() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLstI_LibroInveYesColumn), Me.dt750_088.ChkLstI_LibroInveYesColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLstI_LibroInveYesColumn), Value, Me.dt750_088.ChkLstI_LibroInveYesColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLstI_LibroInveNo"
        Public Property ChkLstI_LibroInveNo() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLstI_LibroInveNoColumn), Me.dt750_088.ChkLstI_LibroInveNoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLstI_LibroInveNoColumn), Value, Me.dt750_088.ChkLstI_LibroInveNoColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLstI_ScritContYes"
        Public Property ChkLstI_ScritContYes() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLstI_ScritContYesColumn), Me.dt750_088.ChkLstI_ScritContYesColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLstI_ScritContYesColumn), Value, Me.dt750_088.ChkLstI_ScritContYesColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLstI_ScritContNo"
        Public Property ChkLstI_ScritContNo() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLstI_ScritContNoColumn), Me.dt750_088.ChkLstI_ScritContNoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLstI_ScritContNoColumn), Value, Me.dt750_088.ChkLstI_ScritContNoColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLstI_RegScrittYes"
        Public Property ChkLstI_RegScrittYes() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLstI_RegScrittYesColumn), Me.dt750_088.ChkLstI_RegScrittYesColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLstI_RegScrittYesColumn), Value, Me.dt750_088.ChkLstI_RegScrittYesColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLstI_RegScrittNo"
        Public Property ChkLstI_RegScrittNo() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLstI_RegScrittNoColumn), Me.dt750_088.ChkLstI_RegScrittNoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLstI_RegScrittNoColumn), Value, Me.dt750_088.ChkLstI_RegScrittNoColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLstI_DepBilYes"
        Public Property ChkLstI_DepBilYes() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLstI_DepBilYesColumn), Me.dt750_088.ChkLstI_DepBilYesColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLstI_DepBilYesColumn), Value, Me.dt750_088.ChkLstI_DepBilYesColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLstI_DepBilNo"
        Public Property ChkLstI_DepBilNo() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLstI_DepBilNoColumn), Me.dt750_088.ChkLstI_DepBilNoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLstI_DepBilNoColumn), Value, Me.dt750_088.ChkLstI_DepBilNoColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLstI_BilIrapYes"
        Public Property ChkLstI_BilIrapYes() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLstI_BilIrapYesColumn), Me.dt750_088.ChkLstI_BilIrapYesColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLstI_BilIrapYesColumn), Value, Me.dt750_088.ChkLstI_BilIrapYesColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLstI_BilIrapNo"
        Public Property ChkLstI_BilIrapNo() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLstI_BilIrapNoColumn), Me.dt750_088.ChkLstI_BilIrapNoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLstI_BilIrapNoColumn), Value, Me.dt750_088.ChkLstI_BilIrapNoColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLstI_DedIrapYes"
        ''' <summary>
        ''' A new answer needs a matching ...Column member on _750_088DataTable first, because each
        ''' accessor names bridator column through that table and through nothing else.
        ''' </summary>
        Public Property ChkLstI_DedIrapYes() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLstI_DedIrapYesColumn), Me.dt750_088.ChkLstI_DedIrapYesColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLstI_DedIrapYesColumn), Value, Me.dt750_088.ChkLstI_DedIrapYesColumn.ColumnName)
            End Set
        End Property

#End Region

#End Region


    End Class

End Class
