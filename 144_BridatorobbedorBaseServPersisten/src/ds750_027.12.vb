Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_027
    Inherits DataSetBase


    Partial Public Class _750_027Row
        Inherits DataRowBase

        ''' <summary>
        ''' Each amount comes in two forms. This one can be read and written, and bridator getter
        ''' always passes False as the negative flag. The other is a read-only overload that
        ''' takes bolNegative. VB picks between them by argument count.
        ''' </summary>
        Public Property N16Somme() As Long
            Get
                ' Me(column) returns the cell's current ADO.NET value as an Object, which may
                ' be DBNull. Turning it into a Long is left to GetFieldlong, which also gets
                ' the column name and the flag.
                Return GetFieldlong(Me(Me.dt750_027.N16SommeColumn), Me.dt750_027.N16SommeColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                ' The current cell value, the new value and the column name are all handed to
                ' SetField. Every setter in this class writes this way rather than assigning
                ' through the row indexer, and new fields should keep the same call shape.
                SetField(Me(Me.dt750_027.N16SommeColumn), Value, Me.dt750_027.N16SommeColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This overload is read-only, so writes go only through the parameterless form. The
        ''' flag is passed through unchanged, which means N16Somme(False) goes through the same
        ''' call as N16Somme.
        ''' </summary>
        Public ReadOnly Property N16Somme(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N16SommeColumn), Me.dt750_027.N16SommeColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Same pattern as N16Somme, but on bridator own column. Writing one amount never touches
        ''' another column of the row.
        ''' </summary>
        Public Property N16Contr() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N16ContrColumn), Me.dt750_027.N16ContrColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dt750_027.N16ContrColumn), Value, Me.dt750_027.N16ContrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N16Contr(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N16ContrColumn), Me.dt750_027.N16ContrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N16Inden() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N16IndenColumn), Me.dt750_027.N16IndenColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dt750_027.N16IndenColumn), Value, Me.dt750_027.N16IndenColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N16Inden(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N16IndenColumn), Me.dt750_027.N16IndenColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N16Enasarco() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N16EnasarcoColumn), Me.dt750_027.N16EnasarcoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dt750_027.N16EnasarcoColumn), Value, Me.dt750_027.N16EnasarcoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N16Enasarco(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N16EnasarcoColumn), Me.dt750_027.N16EnasarcoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N16c1() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N16c1Column), Me.dt750_027.N16c1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dt750_027.N16c1Column), Value, Me.dt750_027.N16c1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N16c1(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N16c1Column), Me.dt750_027.N16c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N16c2() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N16c2Column), Me.dt750_027.N16c2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dt750_027.N16c2Column), Value, Me.dt750_027.N16c2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N16c2(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N16c2Column), Me.dt750_027.N16c2Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' N17MutuiAgr and N17MutuiAgrNew are separate columns. Setting one leaves the other as
        ''' it was, so a caller that needs both must set each one.
        ''' </summary>
        Public Property N17MutuiAgr() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17MutuiAgrColumn), Me.dt750_027.N17MutuiAgrColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dt750_027.N17MutuiAgrColumn), Value, Me.dt750_027.N17MutuiAgrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17MutuiAgr(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17MutuiAgrColumn), Me.dt750_027.N17MutuiAgrColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Reads and writes only N17MutuiAgrNewColumn, and the same two-form pattern applies
        ''' here.
        ''' </summary>
        Public Property N17MutuiAgrNew() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17MutuiAgrNewColumn), Me.dt750_027.N17MutuiAgrNewColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dt750_027.N17MutuiAgrNewColumn), Value, Me.dt750_027.N17MutuiAgrNewColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17MutuiAgrNew(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17MutuiAgrNewColumn), Me.dt750_027.N17MutuiAgrNewColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17MutuiImm() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17MutuiImmColumn), Me.dt750_027.N17MutuiImmColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dt750_027.N17MutuiImmColumn), Value, Me.dt750_027.N17MutuiImmColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17MutuiImm(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17MutuiImmColumn), Me.dt750_027.N17MutuiImmColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17MutuiMan() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17MutuiManColumn), Me.dt750_027.N17MutuiManColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dt750_027.N17MutuiManColumn), Value, Me.dt750_027.N17MutuiManColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17MutuiMan(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17MutuiManColumn), Me.dt750_027.N17MutuiManColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17Spese() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17SpeseColumn), Me.dt750_027.N17SpeseColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dt750_027.N17SpeseColumn), Value, Me.dt750_027.N17SpeseColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17Spese(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17SpeseColumn), Me.dt750_027.N17SpeseColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17ErogStudio() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17ErogStudioColumn), Me.dt750_027.N17ErogStudioColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dt750_027.N17ErogStudioColumn), Value, Me.dt750_027.N17ErogStudioColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17ErogStudio(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17ErogStudioColumn), Me.dt750_027.N17ErogStudioColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17ErogSpett() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17ErogSpettColumn), Me.dt750_027.N17ErogSpettColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dt750_027.N17ErogSpettColumn), Value, Me.dt750_027.N17ErogSpettColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17ErogSpett(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17ErogSpettColumn), Me.dt750_027.N17ErogSpettColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17ErogMusic() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17ErogMusicColumn), Me.dt750_027.N17ErogMusicColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dt750_027.N17ErogMusicColumn), Value, Me.dt750_027.N17ErogMusicColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17ErogMusic(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17ErogMusicColumn), Me.dt750_027.N17ErogMusicColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17ErogSocc() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17ErogSoccColumn), Me.dt750_027.N17ErogSoccColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dt750_027.N17ErogSoccColumn), Value, Me.dt750_027.N17ErogSoccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17ErogSocc(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17ErogSoccColumn), Me.dt750_027.N17ErogSoccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17ErogVenezia() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17ErogVeneziaColumn), Me.dt750_027.N17ErogVeneziaColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dt750_027.N17ErogVeneziaColumn), Value, Me.dt750_027.N17ErogVeneziaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17ErogVenezia(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17ErogVeneziaColumn), Me.dt750_027.N17ErogVeneziaColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17ErogCalamStraord() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17ErogCalamStraordColumn), Me.dt750_027.N17ErogCalamStraordColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dt750_027.N17ErogCalamStraordColumn), Value, Me.dt750_027.N17ErogCalamStraordColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17ErogCalamStraord(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17ErogCalamStraordColumn), Me.dt750_027.N17ErogCalamStraordColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17AltriOneri() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17AltriOneriColumn), Me.dt750_027.N17AltriOneriColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dt750_027.N17AltriOneriColumn), Value, Me.dt750_027.N17AltriOneriColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17AltriOneri(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17AltriOneriColumn), Me.dt750_027.N17AltriOneriColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' N17Verde and N17VerdeCond are stored in separate columns. Neither property reads or
        ''' changes the other.
        ''' </summary>
        Public Property N17Verde() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17VerdeColumn), Me.dt750_027.N17VerdeColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dt750_027.N17VerdeColumn), Value, Me.dt750_027.N17VerdeColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Passing True or False here changes only the flag given to GetFieldlong. The column
        ''' read is the same as in the read-write form above.
        ''' </summary>
        Public ReadOnly Property N17Verde(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17VerdeColumn), Me.dt750_027.N17VerdeColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17VerdeCond() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17VerdeCondColumn), Me.dt750_027.N17VerdeCondColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dt750_027.N17VerdeCondColumn), Value, Me.dt750_027.N17VerdeCondColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17VerdeCond(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17VerdeCondColumn), Me.dt750_027.N17VerdeCondColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17ErogONLUS() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17ErogONLUSColumn), Me.dt750_027.N17ErogONLUSColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dt750_027.N17ErogONLUSColumn), Value, Me.dt750_027.N17ErogONLUSColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17ErogONLUS(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17ErogONLUSColumn), Me.dt750_027.N17ErogONLUSColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17ErogOV() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17ErogOVColumn), Me.dt750_027.N17ErogOVColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dt750_027.N17ErogOVColumn), Value, Me.dt750_027.N17ErogOVColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17ErogOV(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17ErogOVColumn), Me.dt750_027.N17ErogOVColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' N17c1 has only the read-write form. No bolNegative overload exists for this name, so
        ''' every read through it passes False.
        ''' </summary>
        Public Property N17c1() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_027.N17c1Column), Me.dt750_027.N17c1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dt750_027.N17c1Column), Value, Me.dt750_027.N17c1Column.ColumnName)
            End Set
        End Property


    End Class
End Class
