Imports Bridator.Framework.Base.Serv_DefBase
Imports System.ComponentModel
Imports System.Xml.Serialization


Partial Public Class ds750_185
    Inherits DataSetBase


    Partial Public Class _750_185Row
        Inherits DataRowBase

        ''' <summary>
        ''' Each Long field follows this pattern: a read-write property that reads with the flag
        ''' fixed at False, plus a read-only overload where the caller chooses the flag. A new Long
        ''' field needs both to match the rest of the row.
        ''' </summary>
        Public Property QuotaN17c36() As Long
            Get
                ' Passing False makes this getter return the same as QuotaN17c36(False). Keep both
                ' getters on the same helper and the same column so the two readings cannot drift
                ' apart.
                Return GetFieldLong(Me(dt750_185.QuotaN17c36Column), dt750_185.QuotaN17c36Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' The setter takes no sign flag and hands the value to SetField as given. Nothing
                ' here passes bolNegative when writing, so whatever the flag does happens only on
                ' the read side.
                SetField(Me(dt750_185.QuotaN17c36Column), value, dt750_185.QuotaN17c36Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' VB allows a property to be overloaded by bridator parameters, so this read-only form shares
        ''' the name of the read-write one above. A caller that leaves out the flag always gets the
        ''' parameterless form, which passes False. There is no setter here, so every write goes
        ''' through the parameterless property.
        ''' </summary>
        Public ReadOnly Property QuotaN17c36(ByVal bolNegative As Boolean) As Long
            Get
                ' The cell value and the column name come from the same column object. When
                ' copying this pattern for a new field, change both, or the helper receives one
                ' column's value under another column's name.
                Return GetFieldLong(Me(dt750_185.QuotaN17c36Column), dt750_185.QuotaN17c36Column.ColumnName, bolNegative)
            End Get
        End Property


        Public Property QuotaN17c20() As Long
            Get
                Return GetFieldLong(Me(dt750_185.QuotaN17c20Column), dt750_185.QuotaN17c20Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_185.QuotaN17c20Column), value, dt750_185.QuotaN17c20Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property QuotaN17c20(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldLong(Me(dt750_185.QuotaN17c20Column), dt750_185.QuotaN17c20Column.ColumnName, bolNegative)
            End Get
        End Property


        Public Property QuotaN17c21() As Long
            Get
                Return GetFieldLong(Me(dt750_185.QuotaN17c21Column), dt750_185.QuotaN17c21Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_185.QuotaN17c21Column), value, dt750_185.QuotaN17c21Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property QuotaN17c21(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldLong(Me(dt750_185.QuotaN17c21Column), dt750_185.QuotaN17c21Column.ColumnName, bolNegative)
            End Get
        End Property


        Public Property QuotaN17ErogONLUS() As Long
            Get
                Return GetFieldLong(Me(dt750_185.QuotaN17ErogONLUSColumn), dt750_185.QuotaN17ErogONLUSColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_185.QuotaN17ErogONLUSColumn), value, dt750_185.QuotaN17ErogONLUSColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property QuotaN17ErogONLUS(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldLong(Me(dt750_185.QuotaN17ErogONLUSColumn), dt750_185.QuotaN17ErogONLUSColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property QuotaN17ErogOV() As Long
            Get
                Return GetFieldLong(Me(dt750_185.QuotaN17ErogOVColumn), dt750_185.QuotaN17ErogOVColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_185.QuotaN17ErogOVColumn), value, dt750_185.QuotaN17ErogOVColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property QuotaN17ErogOV(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldLong(Me(dt750_185.QuotaN17ErogOVColumn), dt750_185.QuotaN17ErogOVColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property QuotaN17ErogCalam() As Long
            Get
                Return GetFieldLong(Me(dt750_185.QuotaN17ErogCalamColumn), dt750_185.QuotaN17ErogCalamColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_185.QuotaN17ErogCalamColumn), value, dt750_185.QuotaN17ErogCalamColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property QuotaN17ErogCalam(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldLong(Me(dt750_185.QuotaN17ErogCalamColumn), dt750_185.QuotaN17ErogCalamColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property QuotaN17c28() As Long
            Get
                Return GetFieldLong(Me(dt750_185.QuotaN17c28Column), dt750_185.QuotaN17c28Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_185.QuotaN17c28Column), value, dt750_185.QuotaN17c28Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property QuotaN17c28(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldLong(Me(dt750_185.QuotaN17c28Column), dt750_185.QuotaN17c28Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The phone number is kept as a String with no sign overload. A numeric type would drop
        ''' leading zeros and any non-digit characters of the number as entered.
        ''' </summary>
        Public Property Telefono() As String
            Get
                ' Unlike the Long reads, GetFieldString takes no sign flag, so string fields have
                ' a single getter.
                Return GetFieldString(Me(dt750_185.TelefonoColumn), dt750_185.TelefonoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_185.TelefonoColumn), value, dt750_185.TelefonoColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' Amount and share come in pairs of separate columns, as do ImpN17c38 with QuotaN17c38 and
        ''' ImpN17c37 with QuotaN17c37. Each setter writes only bridator own column, and nothing here
        ''' keeps a pair in step.
        ''' </summary>
        Public Property ImpN17MutuiAgrNew() As Long
            Get
                Return GetFieldLong(Me(dt750_185.ImpN17MutuiAgrNewColumn), dt750_185.ImpN17MutuiAgrNewColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_185.ImpN17MutuiAgrNewColumn), value, dt750_185.ImpN17MutuiAgrNewColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17MutuiAgrNew(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldLong(Me(dt750_185.ImpN17MutuiAgrNewColumn), dt750_185.ImpN17MutuiAgrNewColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property QuotaN17MutuiAgrNew() As Long
            Get
                Return GetFieldLong(Me(dt750_185.QuotaN17MutuiAgrNewColumn), dt750_185.QuotaN17MutuiAgrNewColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_185.QuotaN17MutuiAgrNewColumn), value, dt750_185.QuotaN17MutuiAgrNewColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property QuotaN17MutuiAgrNew(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldLong(Me(dt750_185.QuotaN17MutuiAgrNewColumn), dt750_185.QuotaN17MutuiAgrNewColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpN17c38() As Long
            Get
                Return GetFieldLong(Me(dt750_185.ImpN17c38Column), dt750_185.ImpN17c38Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_185.ImpN17c38Column), value, dt750_185.ImpN17c38Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17c38(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldLong(Me(dt750_185.ImpN17c38Column), dt750_185.ImpN17c38Column.ColumnName, bolNegative)
            End Get
        End Property


        Public Property QuotaN17c38() As Long
            Get
                Return GetFieldLong(Me(dt750_185.QuotaN17c38Column), dt750_185.QuotaN17c38Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_185.QuotaN17c38Column), value, dt750_185.QuotaN17c38Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property QuotaN17c38(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldLong(Me(dt750_185.QuotaN17c38Column), dt750_185.QuotaN17c38Column.ColumnName, bolNegative)
            End Get
        End Property


        Public Property ImpN17c37() As Long
            Get
                Return GetFieldLong(Me(dt750_185.ImpN17c37Column), dt750_185.ImpN17c37Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_185.ImpN17c37Column), value, dt750_185.ImpN17c37Column.ColumnName)
            End Set
        End Property


        Public ReadOnly Property ImpN17c37(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldLong(Me(dt750_185.ImpN17c37Column), dt750_185.ImpN17c37Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property QuotaN17c37() As Long
            Get
                Return GetFieldLong(Me(dt750_185.QuotaN17c37Column), dt750_185.QuotaN17c37Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_185.QuotaN17c37Column), value, dt750_185.QuotaN17c37Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property QuotaN17c37(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldLong(Me(dt750_185.QuotaN17c37Column), dt750_185.QuotaN17c37Column.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' The thirteen NaturaCessione properties differ only in the numeric suffix of their
        ''' column. Each slot is bridator own column, so adding a slot needs a new column in the table as
        ''' well as an accessor here.
        ''' </summary>
        Public Property NaturaCessione_001() As String
            Get
                Return GetFieldString(Me(dt750_185.NaturaCessione_001Column), dt750_185.NaturaCessione_001Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_185.NaturaCessione_001Column), value, dt750_185.NaturaCessione_001Column.ColumnName)
            End Set
        End Property


        Public Property NaturaCessione_002() As String
            Get
                Return GetFieldString(Me(dt750_185.NaturaCessione_002Column), dt750_185.NaturaCessione_002Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_185.NaturaCessione_002Column), value, dt750_185.NaturaCessione_002Column.ColumnName)
            End Set
        End Property

        Public Property NaturaCessione_003() As String
            Get
                Return GetFieldString(Me(dt750_185.NaturaCessione_003Column), dt750_185.NaturaCessione_003Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_185.NaturaCessione_003Column), value, dt750_185.NaturaCessione_003Column.ColumnName)
            End Set
        End Property

        Public Property NaturaCessione_004() As String
            Get
                Return GetFieldString(Me(dt750_185.NaturaCessione_004Column), dt750_185.NaturaCessione_004Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_185.NaturaCessione_004Column), value, dt750_185.NaturaCessione_004Column.ColumnName)
            End Set
        End Property

        Public Property NaturaCessione_005() As String
            Get
                Return GetFieldString(Me(dt750_185.NaturaCessione_005Column), dt750_185.NaturaCessione_005Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_185.NaturaCessione_005Column), value, dt750_185.NaturaCessione_005Column.ColumnName)
            End Set
        End Property

        Public Property NaturaCessione_006() As String
            Get
                Return GetFieldString(Me(dt750_185.NaturaCessione_006Column), dt750_185.NaturaCessione_006Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_185.NaturaCessione_006Column), value, dt750_185.NaturaCessione_006Column.ColumnName)
            End Set
        End Property

        Public Property NaturaCessione_007() As String
            Get
                Return GetFieldString(Me(dt750_185.NaturaCessione_007Column), dt750_185.NaturaCessione_007Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_185.NaturaCessione_007Column), value, dt750_185.NaturaCessione_007Column.ColumnName)
            End Set
        End Property

        Public Property NaturaCessione_008() As String
            Get
                Return GetFieldString(Me(dt750_185.NaturaCessione_008Column), dt750_185.NaturaCessione_008Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_185.NaturaCessione_008Column), value, dt750_185.NaturaCessione_008Column.ColumnName)
            End Set
        End Property

        Public Property NaturaCessione_009() As String
            Get
                Return GetFieldString(Me(dt750_185.NaturaCessione_009Column), dt750_185.NaturaCessione_009Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_185.NaturaCessione_009Column), value, dt750_185.NaturaCessione_009Column.ColumnName)
            End Set
        End Property

        Public Property NaturaCessione_010() As String
            Get
                Return GetFieldString(Me(dt750_185.NaturaCessione_010Column), dt750_185.NaturaCessione_010Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_185.NaturaCessione_010Column), value, dt750_185.NaturaCessione_010Column.ColumnName)
            End Set
        End Property

        Public Property NaturaCessione_011() As String
            Get
                Return GetFieldString(Me(dt750_185.NaturaCessione_011Column), dt750_185.NaturaCessione_011Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_185.NaturaCessione_011Column), value, dt750_185.NaturaCessione_011Column.ColumnName)
            End Set
        End Property

        Public Property NaturaCessione_012() As String
            Get
                Return GetFieldString(Me(dt750_185.NaturaCessione_012Column), dt750_185.NaturaCessione_012Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_185.NaturaCessione_012Column), value, dt750_185.NaturaCessione_012Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This is the last numbered slot. Nothing in the row checks that the slots are filled in
        ''' order or that their values differ, so gaps and duplicates are stored as given.
        ''' </summary>
        Public Property NaturaCessione_013() As String
            Get
                Return GetFieldString(Me(dt750_185.NaturaCessione_013Column), dt750_185.NaturaCessione_013Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_185.NaturaCessione_013Column), value, dt750_185.NaturaCessione_013Column.ColumnName)
            End Set
        End Property

    End Class

End Class
