Option Strict Off
Option Explicit On

Imports System
Imports Bridator.Framework.Base.Serv_DefBase


Partial Public Class ds750_040
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase


    Partial Public Class _750_040Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        'Totali costi trasferta di competenza variabile o variaz  ([l] da ds750_030.obbedor_030.[ToTCostiTrasVarDim*])
'**************************************************************************************
'Totale per la 1^ variabile dimensionale
'**************************************************************************************
Public ReadOnly Property TotCostiTrasVarDim1(ByVal bolNegative As Boolean) As Long
  Get 
    ' The flag is passed to GetFieldlong unchanged. True asks for the amount with bridator sign
    ' reversed and False for it as stored, so each caller chooses the sign at read time instead of
    ' storing a negated value.
    Return GetFieldlong(Me(dt750_040.TotCostiTrasVarDim1Column), dt750_040.TotCostiTrasVarDim1Column.ColumnName, bolNegative)
  End Get
End Property
'**************************************************************************************
'Totale per la 2^ variabile dimensionale
'**************************************************************************************
Public Property TotCostiTrasVarDim2() As Long
  Get 
    ' The plain and flagged forms share one name and are told apart only by their argument list.
    ' row.TotCostiTrasVarDim2 binds here, while row.TotCostiTrasVarDim2(True) binds to the
    ' read-only overload below. This getter always passes False, so it matches the overload called
    ' with False.
    Return GetFieldlong(Me(dt750_040.TotCostiTrasVarDim2Column), dt750_040.TotCostiTrasVarDim2Column.ColumnName, False)
  End Get
  Set (value As Long) 
    ' The column name comes from the same column object that is indexed. The name handed to the
    ' helper therefore always matches the column being written, even if the column is renamed in
    ' the table.
    SetField(Me(dt750_040.TotCostiTrasVarDim2Column), value, dt750_040.TotCostiTrasVarDim2Column.ColumnName)
  End Set
End Property
''' <summary>
''' Both overloads read the same column as the setter above. A value written there is what this
''' property sees, and the only difference is the sign requested through the flag.
''' </summary>
Public ReadOnly Property TotCostiTrasVarDim2(ByVal bolNegative As Boolean) As Long
  Get 
    Return GetFieldlong(Me(dt750_040.TotCostiTrasVarDim2Column), dt750_040.TotCostiTrasVarDim2Column.ColumnName, bolNegative)
  End Get
End Property
'**************************************************************************************
'Totale per la 3^ variabile dimensionale
'**************************************************************************************
Public Property TotCostiTrasVarDim3() As Long
  Get 
    ' Me(column) uses the DataRow indexer. On a deleted row it throws before the helper is
    ' reached, so these properties only work on rows that are not deleted.
    Return GetFieldlong(Me(dt750_040.TotCostiTrasVarDim3Column), dt750_040.TotCostiTrasVarDim3Column.ColumnName, False)
  End Get
  Set (value As Long) 
    SetField(Me(dt750_040.TotCostiTrasVarDim3Column), value, dt750_040.TotCostiTrasVarDim3Column.ColumnName)
  End Set
End Property
Public ReadOnly Property TotCostiTrasVarDim3(ByVal bolNegative As Boolean) As Long
  Get 
    Return GetFieldlong(Me(dt750_040.TotCostiTrasVarDim3Column), dt750_040.TotCostiTrasVarDim3Column.ColumnName, bolNegative)
  End Get
End Property
'Deduz. trasferte di competenza variabile o variaz([l] da ds750_030.obbedor_030.[DedTrasferteVarDim])
'*************************************************************************************
'Deduzione trasferte per la 1^ variabile dimensionale
'*************************************************************************************
Public Property DedTrasferteVarDim1() As Long
  Get 
    Return GetFieldlong(Me(dt750_040.DedTrasferteVarDim1Column), dt750_040.DedTrasferteVarDim1Column.ColumnName, False)
  End Get
  Set (value As Long) 
    SetField(Me(dt750_040.DedTrasferteVarDim1Column), value, dt750_040.DedTrasferteVarDim1Column.ColumnName)
  End Set
End Property
Public ReadOnly Property DedTrasferteVarDim1(ByVal bolNegative As Boolean) As Long
  Get 
    Return GetFieldlong(Me(dt750_040.DedTrasferteVarDim1Column), dt750_040.DedTrasferteVarDim1Column.ColumnName, bolNegative)
  End Get
End Property
'**************************************************************************************
'Deduzione trasferte per la 2^ variabile dimensionale
'**************************************************************************************
Public Property DedTrasferteVarDim2() As Long
  Get 
    Return GetFieldlong(Me(dt750_040.DedTrasferteVarDim2Column), dt750_040.DedTrasferteVarDim2Column.ColumnName, False)
  End Get
  Set (value As Long) 
    SetField(Me(dt750_040.DedTrasferteVarDim2Column), value, dt750_040.DedTrasferteVarDim2Column.ColumnName)
  End Set
End Property
Public ReadOnly Property DedTrasferteVarDim2(ByVal bolNegative As Boolean) As Long
  Get 
    Return GetFieldlong(Me(dt750_040.DedTrasferteVarDim2Column), dt750_040.DedTrasferteVarDim2Column.ColumnName, bolNegative)
  End Get
End Property
'**************************************************************************************
'Deduzione trasferte per la 3^ variabile dimensionale
'**************************************************************************************
Public Property DedTrasferteVarDim3() As Long
  Get 
    Return GetFieldlong(Me(dt750_040.DedTrasferteVarDim3Column), dt750_040.DedTrasferteVarDim3Column.ColumnName, False)
  End Get
  Set (value As Long) 
    SetField(Me(dt750_040.DedTrasferteVarDim3Column), value, dt750_040.DedTrasferteVarDim3Column.ColumnName)
  End Set
End Property
Public ReadOnly Property DedTrasferteVarDim3(ByVal bolNegative As Boolean) As Long
  Get 
    Return GetFieldlong(Me(dt750_040.DedTrasferteVarDim3Column), dt750_040.DedTrasferteVarDim3Column.ColumnName, bolNegative)
  End Get
End Property
'Spese elencate in variaz. al contratto Es. per i lavoro B.U.Camerunr ([l] da ds750_030.obbedor_030.[Cod(Imp)AltVarDim])
'**************************************************************************************
Public Property Cod2AltVarDim() As String
  Get 
    ' Codes are read through GetFieldString and take no sign flag. Only the amount columns have
    ' the flagged read-only overload.
    Return GetFieldString(Me(dt750_040.Cod2AltVarDimColumn), dt750_040.Cod2AltVarDimColumn.ColumnName)
  End Get
  Set (value As String) 
    ' Each code and bridator numbered amount are stored in separate columns, and nothing in this class
    ' links them. Setting Cod2AltVarDim leaves Imp2AltVarDim as it was, so callers have to update
    ' the pair together.
    SetField(Me(dt750_040.Cod2AltVarDimColumn), value, dt750_040.Cod2AltVarDimColumn.ColumnName)
  End Set
End Property
 

''' <summary>
''' Only the number in the name ties this amount to Cod2AltVarDim. Each numbered slot repeats the
''' same set: a code, a plain amount and a flagged read of that amount.
''' </summary>
Public Property Imp2AltVarDim() As Long
  Get 
    Return GetFieldlong(Me(dt750_040.Imp2AltVarDimColumn), dt750_040.Imp2AltVarDimColumn.ColumnName, False)
  End Get
  Set (value As Long) 
    SetField(Me(dt750_040.Imp2AltVarDimColumn), value, dt750_040.Imp2AltVarDimColumn.ColumnName)
  End Set
End Property
''' <summary>
''' Read-only: there is no setter taking the flag, so a reversed sign can only be produced when
''' reading and can never be stored through this property.
''' </summary>
Public ReadOnly Property Imp2AltVarDim(ByVal bolNegative As Boolean) As Long
  Get 
    Return GetFieldlong(Me(dt750_040.Imp2AltVarDimColumn), dt750_040.Imp2AltVarDimColumn.ColumnName, bolNegative)
  End Get
End Property

 
Public Property Cod3AltVarDim() As String
  Get 
    Return GetFieldString(Me(dt750_040.Cod3AltVarDimColumn), dt750_040.Cod3AltVarDimColumn.ColumnName)
  End Get
  Set (value As String) 
    SetField(Me(dt750_040.Cod3AltVarDimColumn), value, dt750_040.Cod3AltVarDimColumn.ColumnName)
  End Set
End Property
 

Public Property Imp3AltVarDim() As Long
  Get 
    Return GetFieldlong(Me(dt750_040.Imp3AltVarDimColumn), dt750_040.Imp3AltVarDimColumn.ColumnName, False)
  End Get
  Set (value As Long) 
    SetField(Me(dt750_040.Imp3AltVarDimColumn), value, dt750_040.Imp3AltVarDimColumn.ColumnName)
  End Set
End Property
Public ReadOnly Property Imp3AltVarDim(ByVal bolNegative As Boolean) As Long
  Get 
    Return GetFieldlong(Me(dt750_040.Imp3AltVarDimColumn), dt750_040.Imp3AltVarDimColumn.ColumnName, bolNegative)
  End Get
End Property

 
Public Property Cod4AltVarDim() As String
  Get 
    Return GetFieldString(Me(dt750_040.Cod4AltVarDimColumn), dt750_040.Cod4AltVarDimColumn.ColumnName)
  End Get
  Set (value As String) 
    SetField(Me(dt750_040.Cod4AltVarDimColumn), value, dt750_040.Cod4AltVarDimColumn.ColumnName)
  End Set
End Property
 

Public Property Imp4AltVarDim() As Long
  Get 
    Return GetFieldlong(Me(dt750_040.Imp4AltVarDimColumn), dt750_040.Imp4AltVarDimColumn.ColumnName, False)
  End Get
  Set (value As Long) 
    SetField(Me(dt750_040.Imp4AltVarDimColumn), value, dt750_040.Imp4AltVarDimColumn.ColumnName)
  End Set
End Property
Public ReadOnly Property Imp4AltVarDim(ByVal bolNegative As Boolean) As Long
  Get 
    Return GetFieldlong(Me(dt750_040.Imp4AltVarDimColumn), dt750_040.Imp4AltVarDimColumn.ColumnName, bolNegative)
  End Get
End Property

 
Public Property Cod5AltVarDim() As String
  Get 
    Return GetFieldString(Me(dt750_040.Cod5AltVarDimColumn), dt750_040.Cod5AltVarDimColumn.ColumnName)
  End Get
  Set (value As String) 
    SetField(Me(dt750_040.Cod5AltVarDimColumn), value, dt750_040.Cod5AltVarDimColumn.ColumnName)
  End Set
End Property
 
''' <summary>
''' Slot 5 alone carries this Short value alongside bridator code and amount. It is read through
''' GetFieldShort without a sign option, and setting it changes neither Cod5AltVarDim nor
''' Imp5AltVarDim.
''' </summary>
Public Property FlagImp5VarDim() As Short
  Get 
    Return GetFieldShort(Me(dt750_040.FlagImp5VarDimColumn), dt750_040.FlagImp5VarDimColumn.ColumnName)
  End Get
  Set (value As Short) 
    SetField(Me(dt750_040.FlagImp5VarDimColumn), value, dt750_040.FlagImp5VarDimColumn.ColumnName)
  End Set
End Property

''' <summary>
''' Writes go to the amount column only. The flag above is kept in bridator own column and has to be set
''' separately when the amount changes.
''' </summary>
Public Property Imp5AltVarDim() As Long
  Get 
    Return GetFieldlong(Me(dt750_040.Imp5AltVarDimColumn), dt750_040.Imp5AltVarDimColumn.ColumnName, False)
  End Get
  Set (value As Long) 
    SetField(Me(dt750_040.Imp5AltVarDimColumn), value, dt750_040.Imp5AltVarDimColumn.ColumnName)
  End Set
End Property
Public ReadOnly Property Imp5AltVarDim(ByVal bolNegative As Boolean) As Long
  Get 
    Return GetFieldlong(Me(dt750_040.Imp5AltVarDimColumn), dt750_040.Imp5AltVarDimColumn.ColumnName, bolNegative)
  End Get
End Property

 
Public Property Cod6AltVarDim() As String
  Get 
    Return GetFieldString(Me(dt750_040.Cod6AltVarDimColumn), dt750_040.Cod6AltVarDimColumn.ColumnName)
  End Get
  Set (value As String) 
    SetField(Me(dt750_040.Cod6AltVarDimColumn), value, dt750_040.Cod6AltVarDimColumn.ColumnName)
  End Set
End Property
 

Public Property Imp6AltVarDim() As Long
  Get 
    Return GetFieldlong(Me(dt750_040.Imp6AltVarDimColumn), dt750_040.Imp6AltVarDimColumn.ColumnName, False)
  End Get
  Set (value As Long) 
    SetField(Me(dt750_040.Imp6AltVarDimColumn), value, dt750_040.Imp6AltVarDimColumn.ColumnName)
  End Set
End Property
Public ReadOnly Property Imp6AltVarDim(ByVal bolNegative As Boolean) As Long
  Get 
    Return GetFieldlong(Me(dt750_040.Imp6AltVarDimColumn), dt750_040.Imp6AltVarDimColumn.ColumnName, bolNegative)
  End Get
End Property

 
Public Property Cod7AltVarDim() As String
  Get 
    Return GetFieldString(Me(dt750_040.Cod7AltVarDimColumn), dt750_040.Cod7AltVarDimColumn.ColumnName)
  End Get
  Set (value As String) 
    SetField(Me(dt750_040.Cod7AltVarDimColumn), value, dt750_040.Cod7AltVarDimColumn.ColumnName)
  End Set
End Property
 

Public Property Imp7AltVarDim() As Long
  Get 
    Return GetFieldlong(Me(dt750_040.Imp7AltVarDimColumn), dt750_040.Imp7AltVarDimColumn.ColumnName, False)
  End Get
  Set (value As Long) 
    SetField(Me(dt750_040.Imp7AltVarDimColumn), value, dt750_040.Imp7AltVarDimColumn.ColumnName)
  End Set
End Property
Public ReadOnly Property Imp7AltVarDim(ByVal bolNegative As Boolean) As Long
  Get 
    Return GetFieldlong(Me(dt750_040.Imp7AltVarDimColumn), dt750_040.Imp7AltVarDimColumn.ColumnName, bolNegative)
  End Get
End Property

 
Public Property Cod8AltVarDim() As String
  Get 
    Return GetFieldString(Me(dt750_040.Cod8AltVarDimColumn), dt750_040.Cod8AltVarDimColumn.ColumnName)
  End Get
  Set (value As String) 
    SetField(Me(dt750_040.Cod8AltVarDimColumn), value, dt750_040.Cod8AltVarDimColumn.ColumnName)
  End Set
End Property
 

Public Property Imp8AltVarDim() As Long
  Get 
    Return GetFieldlong(Me(dt750_040.Imp8AltVarDimColumn), dt750_040.Imp8AltVarDimColumn.ColumnName, False)
  End Get
  Set (value As Long) 
    SetField(Me(dt750_040.Imp8AltVarDimColumn), value, dt750_040.Imp8AltVarDimColumn.ColumnName)
  End Set
End Property
Public ReadOnly Property Imp8AltVarDim(ByVal bolNegative As Boolean) As Long
  Get 
    Return GetFieldlong(Me(dt750_040.Imp8AltVarDimColumn), dt750_040.Imp8AltVarDimColumn.ColumnName, bolNegative)
  End Get
End Property

 
Public Property Cod9AltVarDim() As String
  Get 
    Return GetFieldString(Me(dt750_040.Cod9AltVarDimColumn), dt750_040.Cod9AltVarDimColumn.ColumnName)
  End Get
  Set (value As String) 
    SetField(Me(dt750_040.Cod9AltVarDimColumn), value, dt750_040.Cod9AltVarDimColumn.ColumnName)
  End Set
End Property
 

Public Property Imp9AltVarDim() As Long
  Get 
    Return GetFieldlong(Me(dt750_040.Imp9AltVarDimColumn), dt750_040.Imp9AltVarDimColumn.ColumnName, False)
  End Get
  Set (value As Long) 
    SetField(Me(dt750_040.Imp9AltVarDimColumn), value, dt750_040.Imp9AltVarDimColumn.ColumnName)
  End Set
End Property
Public ReadOnly Property Imp9AltVarDim(ByVal bolNegative As Boolean) As Long
  Get 
    Return GetFieldlong(Me(dt750_040.Imp9AltVarDimColumn), dt750_040.Imp9AltVarDimColumn.ColumnName, bolNegative)
  End Get
End Property

 
Public Property Cod10AltVarDim() As String
  Get 
    Return GetFieldString(Me(dt750_040.Cod10AltVarDimColumn), dt750_040.Cod10AltVarDimColumn.ColumnName)
  End Get
  Set (value As String) 
    SetField(Me(dt750_040.Cod10AltVarDimColumn), value, dt750_040.Cod10AltVarDimColumn.ColumnName)
  End Set
End Property
 

Public Property Imp10AltVarDim() As Long
  Get 
    Return GetFieldlong(Me(dt750_040.Imp10AltVarDimColumn), dt750_040.Imp10AltVarDimColumn.ColumnName, False)
  End Get
  Set (value As Long) 
    SetField(Me(dt750_040.Imp10AltVarDimColumn), value, dt750_040.Imp10AltVarDimColumn.ColumnName)
  End Set
End Property
Public ReadOnly Property Imp10AltVarDim(ByVal bolNegative As Boolean) As Long
  Get 
    Return GetFieldlong(Me(dt750_040.Imp10AltVarDimColumn), dt750_040.Imp10AltVarDimColumn.ColumnName, bolNegative)
  End Get
End Property

 
Public Property Cod12AltVarDim() As String
  Get 
    Return GetFieldString(Me(dt750_040.Cod12AltVarDimColumn), dt750_040.Cod12AltVarDimColumn.ColumnName)
  End Get
  Set (value As String) 
    SetField(Me(dt750_040.Cod12AltVarDimColumn), value, dt750_040.Cod12AltVarDimColumn.ColumnName)
  End Set
End Property
 
        
    End Class
  End Class    
