Option Strict Off
Option Explicit On

Partial Public Class ds750_Obbligatori
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_027Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property N16Somme() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N16SommeColumn), Me.dt750_027.N16SommeColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N16SommeColumn), value, Me.dt750_027.N16SommeColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N16Somme(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N16SommeColumn), Me.dt750_027.N16SommeColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N16Contr() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N16ContrColumn), Me.dt750_027.N16ContrColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N16ContrColumn), value, Me.dt750_027.N16ContrColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N16Contr(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N16ContrColumn), Me.dt750_027.N16ContrColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N16Inden() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N16IndenColumn), Me.dt750_027.N16IndenColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N16IndenColumn), value, Me.dt750_027.N16IndenColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N16Inden(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N16IndenColumn), Me.dt750_027.N16IndenColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N16Enasarco() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N16EnasarcoColumn), Me.dt750_027.N16EnasarcoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N16EnasarcoColumn), value, Me.dt750_027.N16EnasarcoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N16Enasarco(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N16EnasarcoColumn), Me.dt750_027.N16EnasarcoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N16c1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N16c1Column), Me.dt750_027.N16c1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N16c1Column), value, Me.dt750_027.N16c1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N16c1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N16c1Column), Me.dt750_027.N16c1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N16c2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N16c2Column), Me.dt750_027.N16c2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N16c2Column), value, Me.dt750_027.N16c2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N16c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N16c2Column), Me.dt750_027.N16c2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17MutuiAgr() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17MutuiAgrColumn), Me.dt750_027.N17MutuiAgrColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17MutuiAgrColumn), value, Me.dt750_027.N17MutuiAgrColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17MutuiAgr(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17MutuiAgrColumn), Me.dt750_027.N17MutuiAgrColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17MutuiAgrNew() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17MutuiAgrNewColumn), Me.dt750_027.N17MutuiAgrNewColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17MutuiAgrNewColumn), value, Me.dt750_027.N17MutuiAgrNewColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17MutuiAgrNew(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17MutuiAgrNewColumn), Me.dt750_027.N17MutuiAgrNewColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17MutuiImm() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17MutuiImmColumn), Me.dt750_027.N17MutuiImmColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17MutuiImmColumn), value, Me.dt750_027.N17MutuiImmColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17MutuiImm(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17MutuiImmColumn), Me.dt750_027.N17MutuiImmColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17MutuiMan() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17MutuiManColumn), Me.dt750_027.N17MutuiManColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17MutuiManColumn), value, Me.dt750_027.N17MutuiManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17MutuiMan(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17MutuiManColumn), Me.dt750_027.N17MutuiManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17Spese() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17SpeseColumn), Me.dt750_027.N17SpeseColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17SpeseColumn), value, Me.dt750_027.N17SpeseColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17Spese(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17SpeseColumn), Me.dt750_027.N17SpeseColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17ErogStudio() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogStudioColumn), Me.dt750_027.N17ErogStudioColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17ErogStudioColumn), value, Me.dt750_027.N17ErogStudioColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17ErogStudio(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogStudioColumn), Me.dt750_027.N17ErogStudioColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17ErogSpett() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogSpettColumn), Me.dt750_027.N17ErogSpettColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17ErogSpettColumn), value, Me.dt750_027.N17ErogSpettColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17ErogSpett(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogSpettColumn), Me.dt750_027.N17ErogSpettColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17ErogMusic() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogMusicColumn), Me.dt750_027.N17ErogMusicColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17ErogMusicColumn), value, Me.dt750_027.N17ErogMusicColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17ErogMusic(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogMusicColumn), Me.dt750_027.N17ErogMusicColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17ErogSocc() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogSoccColumn), Me.dt750_027.N17ErogSoccColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17ErogSoccColumn), value, Me.dt750_027.N17ErogSoccColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17ErogSocc(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogSoccColumn), Me.dt750_027.N17ErogSoccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17ErogVenezia() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogVeneziaColumn), Me.dt750_027.N17ErogVeneziaColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17ErogVeneziaColumn), value, Me.dt750_027.N17ErogVeneziaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17ErogVenezia(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogVeneziaColumn), Me.dt750_027.N17ErogVeneziaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17ErogCalamStraord() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogCalamStraordColumn), Me.dt750_027.N17ErogCalamStraordColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17ErogCalamStraordColumn), value, Me.dt750_027.N17ErogCalamStraordColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17ErogCalamStraord(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogCalamStraordColumn), Me.dt750_027.N17ErogCalamStraordColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17AltriOneri() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17AltriOneriColumn), Me.dt750_027.N17AltriOneriColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17AltriOneriColumn), value, Me.dt750_027.N17AltriOneriColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17AltriOneri(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17AltriOneriColumn), Me.dt750_027.N17AltriOneriColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17Verde() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17VerdeColumn), Me.dt750_027.N17VerdeColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17VerdeColumn), value, Me.dt750_027.N17VerdeColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17Verde(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17VerdeColumn), Me.dt750_027.N17VerdeColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17VerdeCond() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17VerdeCondColumn), Me.dt750_027.N17VerdeCondColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17VerdeCondColumn), value, Me.dt750_027.N17VerdeCondColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17VerdeCond(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17VerdeCondColumn), Me.dt750_027.N17VerdeCondColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17ErogONLUS() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogONLUSColumn), Me.dt750_027.N17ErogONLUSColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17ErogONLUSColumn), value, Me.dt750_027.N17ErogONLUSColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17ErogONLUS(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogONLUSColumn), Me.dt750_027.N17ErogONLUSColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17ErogOV() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogOVColumn), Me.dt750_027.N17ErogOVColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17ErogOVColumn), value, Me.dt750_027.N17ErogOVColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17ErogOV(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogOVColumn), Me.dt750_027.N17ErogOVColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17c1Column), Me.dt750_027.N17c1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17c1Column), value, Me.dt750_027.N17c1Column.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
