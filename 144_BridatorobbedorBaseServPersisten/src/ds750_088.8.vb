Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase

Imports System
Imports System.Data

Partial Public Class ds750_088
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_088Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        ''' <summary>
        ''' Every property follows the same pattern. The getter reads through GetFieldString, and
        ''' the setter goes through SetField with the column object and bridator name. Reads never cast
        ''' Item directly, so how an empty or null cell comes back is decided in the base row, not
        ''' here. A new column needs bridator matching Column member on _750_088DataTable, or this
        ''' accessor will not compile.
        ''' </summary>
        Public Property ChkLst_LettAccNo() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.ChkLst_LettAccNoColumn), Me.dt750_088.ChkLst_LettAccNoColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.ChkLst_LettAccNoColumn), Value, Me.dt750_088.ChkLst_LettAccNoColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Each answer is bridator own string column, and this setter writes only this one. Setting the
        ''' UnNec value leaves the Yes and No columns as they were, so any rule that only one of the
        ''' three is filled has to be kept by the caller.
        ''' </summary>
        Public Property ChkLst_LettAccUnNec() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.ChkLst_LettAccUnNecColumn), Me.dt750_088.ChkLst_LettAccUnNecColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.ChkLst_LettAccUnNecColumn), Value, Me.dt750_088.ChkLst_LettAccUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_AbLasYes() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.ChkLst_AbLasYesColumn), Me.dt750_088.ChkLst_AbLasYesColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.ChkLst_AbLasYesColumn), Value, Me.dt750_088.ChkLst_AbLasYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_AbLasNo() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.ChkLst_AbLasNoColumn), Me.dt750_088.ChkLst_AbLasNoColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.ChkLst_AbLasNoColumn), Value, Me.dt750_088.ChkLst_AbLasNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_AbLasUnNec() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.ChkLst_AbLasUnNecColumn), Me.dt750_088.ChkLst_AbLasUnNecColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.ChkLst_AbLasUnNecColumn), Value, Me.dt750_088.ChkLst_AbLasUnNecColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' This value is held as plain text, and no parsing or format check happens in this row.
        ''' Readers get back exactly the string the writer stored, so the writer and every reader
        ''' must agree on one format. Comparing or sorting these strings works in time order only if
        ''' that format is fixed-width and puts the largest unit first.
        ''' </summary>
        Public Property DatVarFornTmp() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.DatVarFornTmpColumn), Me.dt750_088.DatVarFornTmpColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.DatVarFornTmpColumn), Value, Me.dt750_088.DatVarFornTmpColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' This is stored separately from DatVarFornTmp, and setting one never updates the other. A
        ''' change that records both must set both.
        ''' </summary>
        Public Property OraVarFornTmp() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.OraVarFornTmpColumn), Me.dt750_088.OraVarFornTmpColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.OraVarFornTmpColumn), Value, Me.dt750_088.OraVarFornTmpColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_FornTempYes() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.ChkLst_FornTempYesColumn), Me.dt750_088.ChkLst_FornTempYesColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.ChkLst_FornTempYesColumn), Value, Me.dt750_088.ChkLst_FornTempYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_FornTempNo() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.ChkLst_FornTempNoColumn), Me.dt750_088.ChkLst_FornTempNoColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.ChkLst_FornTempNoColumn), Value, Me.dt750_088.ChkLst_FornTempNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_FornTempUnNec() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.ChkLst_FornTempUnNecColumn), Me.dt750_088.ChkLst_FornTempUnNecColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.ChkLst_FornTempUnNecColumn), Value, Me.dt750_088.ChkLst_FornTempUnNecColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' This is a second, independent date and time pair, kept in bridator own columns. Writing
        ''' DatVarFornTmp or OraVarFornTmp does not touch it, and writing this does not touch them.
        ''' </summary>
        Public Property DatVarFTmp_IRP() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.DatVarFTmp_IRPColumn), Me.dt750_088.DatVarFTmp_IRPColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.DatVarFTmp_IRPColumn), Value, Me.dt750_088.DatVarFTmp_IRPColumn.ColumnName)
            End Set
        End Property
        
        Public Property OraVarFTmp_IRP() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.OraVarFTmp_IRPColumn), Me.dt750_088.OraVarFTmp_IRPColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.OraVarFTmp_IRPColumn), Value, Me.dt750_088.OraVarFTmp_IRPColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_FTmp_IRPYes() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.ChkLst_FTmp_IRPYesColumn), Me.dt750_088.ChkLst_FTmp_IRPYesColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.ChkLst_FTmp_IRPYesColumn), Value, Me.dt750_088.ChkLst_FTmp_IRPYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_FTmp_IRPNo() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.ChkLst_FTmp_IRPNoColumn), Me.dt750_088.ChkLst_FTmp_IRPNoColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.ChkLst_FTmp_IRPNoColumn), Value, Me.dt750_088.ChkLst_FTmp_IRPNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_FTmp_IRPUnNec() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.ChkLst_FTmp_IRPUnNecColumn), Me.dt750_088.ChkLst_FTmp_IRPUnNecColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.ChkLst_FTmp_IRPUnNecColumn), Value, Me.dt750_088.ChkLst_FTmp_IRPUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_FornYes() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.ChkLst_FornYesColumn), Me.dt750_088.ChkLst_FornYesColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.ChkLst_FornYesColumn), Value, Me.dt750_088.ChkLst_FornYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_FornNo() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.ChkLst_FornNoColumn), Me.dt750_088.ChkLst_FornNoColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.ChkLst_FornNoColumn), Value, Me.dt750_088.ChkLst_FornNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_FornUnNec() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.ChkLst_FornUnNecColumn), Me.dt750_088.ChkLst_FornUnNecColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.ChkLst_FornUnNecColumn), Value, Me.dt750_088.ChkLst_FornUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_FornIRAPYes() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.ChkLst_FornIRAPYesColumn), Me.dt750_088.ChkLst_FornIRAPYesColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.ChkLst_FornIRAPYesColumn), Value, Me.dt750_088.ChkLst_FornIRAPYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_FornIRAPNo() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.ChkLst_FornIRAPNoColumn), Me.dt750_088.ChkLst_FornIRAPNoColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.ChkLst_FornIRAPNoColumn), Value, Me.dt750_088.ChkLst_FornIRAPNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_FornIRAPUnNec() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.ChkLst_FornIRAPUnNecColumn), Me.dt750_088.ChkLst_FornIRAPUnNecColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.ChkLst_FornIRAPUnNecColumn), Value, Me.dt750_088.ChkLst_FornIRAPUnNecColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' The free items are fixed, numbered slots, each with bridator own columns rather than a list.
        ''' Each slot has Cod, Dex, Yes and No here, with no UnNec column. Code that walks the
        ''' answers of the named items must not expect a third answer for these slots.
        ''' </summary>
        Public Property ChkLst_Altro01Cod() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.ChkLst_Altro01CodColumn), Me.dt750_088.ChkLst_Altro01CodColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.ChkLst_Altro01CodColumn), Value, Me.dt750_088.ChkLst_Altro01CodColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro01Dex() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.ChkLst_Altro01DexColumn), Me.dt750_088.ChkLst_Altro01DexColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.ChkLst_Altro01DexColumn), Value, Me.dt750_088.ChkLst_Altro01DexColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' As with the named items, Yes and No are separate columns. Writing one does not clear the
        ''' other.
        ''' </summary>
        Public Property ChkLst_Altro01Yes() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.ChkLst_Altro01YesColumn), Me.dt750_088.ChkLst_Altro01YesColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.ChkLst_Altro01YesColumn), Value, Me.dt750_088.ChkLst_Altro01YesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro01No() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.ChkLst_Altro01NoColumn), Me.dt750_088.ChkLst_Altro01NoColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.ChkLst_Altro01NoColumn), Value, Me.dt750_088.ChkLst_Altro01NoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro02Cod() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.ChkLst_Altro02CodColumn), Me.dt750_088.ChkLst_Altro02CodColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.ChkLst_Altro02CodColumn), Value, Me.dt750_088.ChkLst_Altro02CodColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro02Dex() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.ChkLst_Altro02DexColumn), Me.dt750_088.ChkLst_Altro02DexColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.ChkLst_Altro02DexColumn), Value, Me.dt750_088.ChkLst_Altro02DexColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro02Yes() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.ChkLst_Altro02YesColumn), Me.dt750_088.ChkLst_Altro02YesColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.ChkLst_Altro02YesColumn), Value, Me.dt750_088.ChkLst_Altro02YesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro02No() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.ChkLst_Altro02NoColumn), Me.dt750_088.ChkLst_Altro02NoColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.ChkLst_Altro02NoColumn), Value, Me.dt750_088.ChkLst_Altro02NoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro03Cod() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.ChkLst_Altro03CodColumn), Me.dt750_088.ChkLst_Altro03CodColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.ChkLst_Altro03CodColumn), Value, Me.dt750_088.ChkLst_Altro03CodColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro03Dex() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.ChkLst_Altro03DexColumn), Me.dt750_088.ChkLst_Altro03DexColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.ChkLst_Altro03DexColumn), Value, Me.dt750_088.ChkLst_Altro03DexColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro03Yes() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.ChkLst_Altro03YesColumn), Me.dt750_088.ChkLst_Altro03YesColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.ChkLst_Altro03YesColumn), Value, Me.dt750_088.ChkLst_Altro03YesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro03No() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.ChkLst_Altro03NoColumn), Me.dt750_088.ChkLst_Altro03NoColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.ChkLst_Altro03NoColumn), Value, Me.dt750_088.ChkLst_Altro03NoColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Only the Cod column of this slot has an accessor in this class.
        ''' </summary>
        Public Property ChkLst_Altro04Cod() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.ChkLst_Altro04CodColumn), Me.dt750_088.ChkLst_Altro04CodColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.ChkLst_Altro04CodColumn), Value, Me.dt750_088.ChkLst_Altro04CodColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
