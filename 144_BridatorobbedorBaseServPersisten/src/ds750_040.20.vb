Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports Bridator.Framework.Base.Serv_DefBase


Partial Public Class ds750_040
    Inherits DataSetBase
    Partial Public Class _750_040Row
        Inherits DataRowBase

        ''' <summary>
        ''' Each Long column comes as a pair: this read/write form and a read-only overload that
        ''' takes bolNegative.
        ''' </summary>
        Public Property [NumRighiMeccFront]() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.NumRighiMeccFrontColumn), Me.dt750_040.NumRighiMeccFrontColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dt750_040.NumRighiMeccFrontColumn), Value, Me.dt750_040.NumRighiMeccFrontColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Reads the same column as the parameterless NumRighiMeccFront, which always passes False;
        ''' this overload forwards the caller's bolNegative instead. It has no setter, so writes go
        ''' through the parameterless form.
        ''' </summary>
        Public ReadOnly Property [NumRighiMeccFront](ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.NumRighiMeccFrontColumn), Me.dt750_040.NumRighiMeccFrontColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property [Cod11AltVarDim]() As String
            Get
                Return GetFieldString(Me(Me.dt750_040.Cod11AltVarDimColumn), Me.dt750_040.Cod11AltVarDimColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dt750_040.Cod11AltVarDimColumn), Value, Me.dt750_040.Cod11AltVarDimColumn.ColumnName)
            End Set
        End Property
        Public Property [Imp11AltVarDim]() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.Imp11AltVarDimColumn), Me.dt750_040.Imp11AltVarDimColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dt750_040.Imp11AltVarDimColumn), Value, Me.dt750_040.Imp11AltVarDimColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Same pairing as NumRighiMeccFront: the parameterless getter passes False, this one
        ''' forwards bolNegative.
        ''' </summary>
        Public ReadOnly Property [Imp11AltVarDim](ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.Imp11AltVarDimColumn), Me.dt750_040.Imp11AltVarDimColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property [DedReddAttEstero]() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.DedReddAttEsteroColumn), Me.dt750_040.DedReddAttEsteroColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dt750_040.DedReddAttEsteroColumn), Value, Me.dt750_040.DedReddAttEsteroColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [DedReddAttEstero](ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.DedReddAttEsteroColumn), Me.dt750_040.DedReddAttEsteroColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property [Sys_NumArc]() As String
            Get
                Return GetFieldString(Me(Me.dt750_040.Sys_NumArcColumn), Me.dt750_040.Sys_NumArcColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dt750_040.Sys_NumArcColumn), Value, Me.dt750_040.Sys_NumArcColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The Integer Sys_ columns are read through GetFieldInt, which takes no bolNegative flag,
        ''' so they have no flagged overload.
        ''' </summary>
        Public Property [Sys_Identity]() As Integer
            Get
                Return GetFieldInt(Me(Me.dt750_040.Sys_IdentityColumn), Me.dt750_040.Sys_IdentityColumn.ColumnName)
            End Get
            Set(ByVal Value As Integer)
                SetField(Me(Me.dt750_040.Sys_IdentityColumn), Value, Me.dt750_040.Sys_IdentityColumn.ColumnName)
            End Set
        End Property
        Public Property [Sys_NumDic]() As Integer
            Get
                Return GetFieldInt(Me(Me.dt750_040.Sys_NumDicColumn), Me.dt750_040.Sys_NumDicColumn.ColumnName)
            End Get
            Set(ByVal Value As Integer)
                SetField(Me(Me.dt750_040.Sys_NumDicColumn), Value, Me.dt750_040.Sys_NumDicColumn.ColumnName)
            End Set
        End Property
    End Class

End Class
