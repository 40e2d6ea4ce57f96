Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports System.Xml.Serialization

Partial Public Class ds750_040
    Inherits DataSetBase

    Partial Public Class _750_040Row
        Inherits DataRowBase

        ''' <summary>
        ''' Amount stored in column IS4c3. The plain getter always passes False as the negative
        ''' option, so it returns the same value as IS4c3(False). Every other Long property in this
        ''' row follows the same getter, overload and setter pattern.
        ''' </summary>
        Public Property IS4c3 As Long
            Get
                ' GetFieldlong receives the cell's current content, the column name and the
                ' negative option. It does not receive the column object itself.
                Return Me.GetFieldlong(Me(Me.dt750_040.IS4c3Column), Me.dt750_040.IS4c3Column.ColumnName, False)
            End Get
            Set
                ' The first argument is the cell's current content read through the row indexer,
                ' not the column. SetField therefore sees the old value next to the new one and
                ' the column name.
                Me.SetField(Me(Me.dt750_040.IS4c3Column), value, Me.dt750_040.IS4c3Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload that lets a caller pick the negative handling on each read. Writes
        ''' always go through the parameterless property, because this overload has no setter.
        ''' </summary>
        Public ReadOnly Property IS4c3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS4c3Column), Me.dt750_040.IS4c3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IS5Posit As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS5PositColumn), Me.dt750_040.IS5PositColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.IS5PositColumn), value, Me.dt750_040.IS5PositColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IS5Posit(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS5PositColumn), Me.dt750_040.IS5PositColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IS5c2 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS5c2Column), Me.dt750_040.IS5c2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.IS5c2Column), value, Me.dt750_040.IS5c2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IS5c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS5c2Column), Me.dt750_040.IS5c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property LavStag As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.LavStagColumn), Me.dt750_040.LavStagColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.LavStagColumn), value, Me.dt750_040.LavStagColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property LavStag(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.LavStagColumn), Me.dt750_040.LavStagColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedCosRes As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.DedCosResColumn), Me.dt750_040.DedCosResColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.DedCosResColumn), value, Me.dt750_040.DedCosResColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DedCosRes(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.DedCosResColumn), Me.dt750_040.DedCosResColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IS8 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS8Column), Me.dt750_040.IS8Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.IS8Column), value, Me.dt750_040.IS8Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IS8(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS8Column), Me.dt750_040.IS8Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IS9 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS9Column), Me.dt750_040.IS9Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.IS9Column), value, Me.dt750_040.IS9Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IS9(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS9Column), Me.dt750_040.IS9Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IS10 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS10Column), Me.dt750_040.IS10Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.IS10Column), value, Me.dt750_040.IS10Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IS10(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS10Column), Me.dt750_040.IS10Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Text column read with GetFieldString, which takes no negative option, so this property
        ''' has no overload with bolNegative.
        ''' </summary>
        Public Property ISIICasPar As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_040.ISIICasParColumn), Me.dt750_040.ISIICasParColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.ISIICasParColumn), value, Me.dt750_040.ISIICasParColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' IS11c1 and IS11c2 are two separate columns. Writing one never changes the other.
        ''' </summary>
        Public Property IS11c1 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS11c1Column), Me.dt750_040.IS11c1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.IS11c1Column), value, Me.dt750_040.IS11c1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IS11c1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS11c1Column), Me.dt750_040.IS11c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IS11c2 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS11c2Column), Me.dt750_040.IS11c2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.IS11c2Column), value, Me.dt750_040.IS11c2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IS11c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS11c2Column), Me.dt750_040.IS11c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IS16 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS16Column), Me.dt750_040.IS16Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.IS16Column), value, Me.dt750_040.IS16Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IS16(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS16Column), Me.dt750_040.IS16Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Kept in bridator own column, apart from IS17. Setting IS17DaContab leaves IS17 unchanged and
        ''' the reverse also holds, so code that needs the two to agree must write both.
        ''' </summary>
        Public Property IS17DaContab As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS17DaContabColumn), Me.dt750_040.IS17DaContabColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.IS17DaContabColumn), value, Me.dt750_040.IS17DaContabColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IS17DaContab(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS17DaContabColumn), Me.dt750_040.IS17DaContabColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The negative option given to the overload below affects only this read. The getter
        ''' passes it straight to GetFieldlong, and this property's getter always uses False.
        ''' </summary>
        Public Property IS17 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS17Column), Me.dt750_040.IS17Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.IS17Column), value, Me.dt750_040.IS17Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IS17(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS17Column), Me.dt750_040.IS17Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Kept in bridator own column, apart from IS18. Setting either one does not update the other.
        ''' </summary>
        Public Property IS18DaContab As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS18DaContabColumn), Me.dt750_040.IS18DaContabColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.IS18DaContabColumn), value, Me.dt750_040.IS18DaContabColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IS18DaContab(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS18DaContabColumn), Me.dt750_040.IS18DaContabColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IS18 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS18Column), Me.dt750_040.IS18Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.IS18Column), value, Me.dt750_040.IS18Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IS18(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS18Column), Me.dt750_040.IS18Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Short column read with GetFieldShort, which takes no negative option, so there is no
        ''' overload. It is stored separately from the IS19 amount, and neither setter touches the
        ''' other column.
        ''' </summary>
        Public Property IS19calc As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_040.IS19calcColumn), Me.dt750_040.IS19calcColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.IS19calcColumn), value, Me.dt750_040.IS19calcColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Amount column distinct from IS19calc. Writing IS19 leaves IS19calc as it was.
        ''' </summary>
        Public Property IS19 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS19Column), Me.dt750_040.IS19Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.IS19Column), value, Me.dt750_040.IS19Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IS19(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS19Column), Me.dt750_040.IS19Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Short flag stored in bridator own column, separate from the Esonero text. This row never
        ''' derives one from the other, so changing FlagEsonero alone leaves Esonero as it was.
        ''' </summary>
        Public Property FlagEsonero As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_040.FlagEsoneroColumn), Me.dt750_040.FlagEsoneroColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.FlagEsoneroColumn), value, Me.dt750_040.FlagEsoneroColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Text column read through GetFieldString with no negative option. Bridator content is
        ''' independent of FlagEsonero within this row.
        ''' </summary>
        Public Property Esonero As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_040.EsoneroColumn), Me.dt750_040.EsoneroColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.EsoneroColumn), value, Me.dt750_040.EsoneroColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' IS20, IS29, IS30 and IS31 each map to a column of the same name. A renamed column in the
        ''' table must be renamed here in the getter, the overload and the setter together.
        ''' </summary>
        Public Property IS20 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS20Column), Me.dt750_040.IS20Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.IS20Column), value, Me.dt750_040.IS20Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IS20(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS20Column), Me.dt750_040.IS20Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IS29 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS29Column), Me.dt750_040.IS29Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.IS29Column), value, Me.dt750_040.IS29Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IS29(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS29Column), Me.dt750_040.IS29Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IS30 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS30Column), Me.dt750_040.IS30Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.IS30Column), value, Me.dt750_040.IS30Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IS30(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS30Column), Me.dt750_040.IS30Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IS31 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS31Column), Me.dt750_040.IS31Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.IS31Column), value, Me.dt750_040.IS31Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IS31(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS31Column), Me.dt750_040.IS31Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Last amount of the section. It uses the same three members as the others: a getter with
        ''' False, a read-only overload with bolNegative, and a setter through SetField.
        ''' </summary>
        Public Property AltRegImposta As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.AltRegImpostaColumn), Me.dt750_040.AltRegImpostaColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.AltRegImpostaColumn), value, Me.dt750_040.AltRegImpostaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AltRegImposta(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.AltRegImpostaColumn), Me.dt750_040.AltRegImpostaColumn.ColumnName, bolNegative)
            End Get
        End Property
    End Class

End Class
