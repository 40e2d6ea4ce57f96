Option Strict Off
Option Explicit On

Partial Public Class ds750_011
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_011Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public ReadOnly Property N17c29(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17c29Column), dt750_011.N17c29Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17c30() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17c30Column), dt750_011.N17c30Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_011.N17c30Column), value, dt750_011.N17c30Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17c30(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17c30Column), dt750_011.N17c30Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17c31() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17c31Column), dt750_011.N17c31Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_011.N17c31Column), value, dt750_011.N17c31Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17c31(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17c31Column), dt750_011.N17c31Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17c32() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17c32Column), dt750_011.N17c32Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_011.N17c32Column), value, dt750_011.N17c32Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17c32(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17c32Column), dt750_011.N17c32Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17c33() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17c33Column), dt750_011.N17c33Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_011.N17c33Column), value, dt750_011.N17c33Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17c33(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17c33Column), dt750_011.N17c33Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17c34() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17c34Column), dt750_011.N17c34Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_011.N17c34Column), value, dt750_011.N17c34Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17c34(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17c34Column), dt750_011.N17c34Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17c35() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17c35Column), dt750_011.N17c35Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_011.N17c35Column), value, dt750_011.N17c35Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17c35(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17c35Column), dt750_011.N17c35Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17c36() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17c36Column), dt750_011.N17c36Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_011.N17c36Column), value, dt750_011.N17c36Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17c36(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17c36Column), dt750_011.N17c36Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17c22() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17c22Column), dt750_011.N17c22Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_011.N17c22Column), value, dt750_011.N17c22Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17c22(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17c22Column), dt750_011.N17c22Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17c23() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17c23Column), dt750_011.N17c23Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_011.N17c23Column), value, dt750_011.N17c23Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17c23(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17c23Column), dt750_011.N17c23Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17c24() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17c24Column), dt750_011.N17c24Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_011.N17c24Column), value, dt750_011.N17c24Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17c24(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17c24Column), dt750_011.N17c24Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17c25() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17c25Column), dt750_011.N17c25Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_011.N17c25Column), value, dt750_011.N17c25Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17c25(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17c25Column), dt750_011.N17c25Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17c26() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17c26Column), dt750_011.N17c26Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_011.N17c26Column), value, dt750_011.N17c26Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17c26(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17c26Column), dt750_011.N17c26Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17MutuiAgr() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17MutuiAgrColumn), dt750_011.N17MutuiAgrColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_011.N17MutuiAgrColumn), value, dt750_011.N17MutuiAgrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17MutuiAgr(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17MutuiAgrColumn), dt750_011.N17MutuiAgrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17MutuiAgrNew() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17MutuiAgrNewColumn), dt750_011.N17MutuiAgrNewColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_011.N17MutuiAgrNewColumn), value, dt750_011.N17MutuiAgrNewColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17MutuiAgrNew(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17MutuiAgrNewColumn), dt750_011.N17MutuiAgrNewColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17MutuiImm() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17MutuiImmColumn), dt750_011.N17MutuiImmColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_011.N17MutuiImmColumn), value, dt750_011.N17MutuiImmColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17MutuiImm(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17MutuiImmColumn), dt750_011.N17MutuiImmColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17MutuiMan() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17MutuiManColumn), dt750_011.N17MutuiManColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_011.N17MutuiManColumn), value, dt750_011.N17MutuiManColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17MutuiMan(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17MutuiManColumn), dt750_011.N17MutuiManColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17Spese() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17SpeseColumn), dt750_011.N17SpeseColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_011.N17SpeseColumn), value, dt750_011.N17SpeseColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17Spese(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17SpeseColumn), dt750_011.N17SpeseColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17ErogStudio() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17ErogStudioColumn), dt750_011.N17ErogStudioColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_011.N17ErogStudioColumn), value, dt750_011.N17ErogStudioColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17ErogStudio(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17ErogStudioColumn), dt750_011.N17ErogStudioColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17ErogSpett() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17ErogSpettColumn), dt750_011.N17ErogSpettColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_011.N17ErogSpettColumn), value, dt750_011.N17ErogSpettColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17ErogSpett(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17ErogSpettColumn), dt750_011.N17ErogSpettColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17ErogMusic() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17ErogMusicColumn), dt750_011.N17ErogMusicColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_011.N17ErogMusicColumn), value, dt750_011.N17ErogMusicColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17ErogMusic(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17ErogMusicColumn), dt750_011.N17ErogMusicColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17ErogSocc() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17ErogSoccColumn), dt750_011.N17ErogSoccColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_011.N17ErogSoccColumn), value, dt750_011.N17ErogSoccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17ErogSocc(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17ErogSoccColumn), dt750_011.N17ErogSoccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17ErogVenezia() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17ErogVeneziaColumn), dt750_011.N17ErogVeneziaColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_011.N17ErogVeneziaColumn), value, dt750_011.N17ErogVeneziaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17ErogVenezia(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17ErogVeneziaColumn), dt750_011.N17ErogVeneziaColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17ErogCalamStraord() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17ErogCalamStraordColumn), dt750_011.N17ErogCalamStraordColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_011.N17ErogCalamStraordColumn), value, dt750_011.N17ErogCalamStraordColumn.ColumnName)
            End Set
        End Property

    End Class 'End Of _750_011Row

End Class 'End of Dataset
