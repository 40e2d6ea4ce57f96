Partial Public Class ds750_027
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_027Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public ReadOnly Property N17MutuiAgrTra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17MutuiAgrTraColumn), Me.dt750_027.N17MutuiAgrTraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17MutuiAgrNewTra() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17MutuiAgrNewTraColumn), Me.dt750_027.N17MutuiAgrNewTraColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17MutuiAgrNewTraColumn), value, Me.dt750_027.N17MutuiAgrNewTraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17MutuiAgrNewTra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17MutuiAgrNewTraColumn), Me.dt750_027.N17MutuiAgrNewTraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17MutuiImmTra() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17MutuiImmTraColumn), Me.dt750_027.N17MutuiImmTraColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17MutuiImmTraColumn), value, Me.dt750_027.N17MutuiImmTraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17MutuiImmTra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17MutuiImmTraColumn), Me.dt750_027.N17MutuiImmTraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17MutuiManTra() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17MutuiManTraColumn), Me.dt750_027.N17MutuiManTraColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17MutuiManTraColumn), value, Me.dt750_027.N17MutuiManTraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17MutuiManTra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17MutuiManTraColumn), Me.dt750_027.N17MutuiManTraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17SpeseTra() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17SpeseTraColumn), Me.dt750_027.N17SpeseTraColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17SpeseTraColumn), value, Me.dt750_027.N17SpeseTraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17SpeseTra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17SpeseTraColumn), Me.dt750_027.N17SpeseTraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17ErogStudioTra() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogStudioTraColumn), Me.dt750_027.N17ErogStudioTraColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17ErogStudioTraColumn), value, Me.dt750_027.N17ErogStudioTraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17ErogStudioTra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogStudioTraColumn), Me.dt750_027.N17ErogStudioTraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17ErogSpettTra() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogSpettTraColumn), Me.dt750_027.N17ErogSpettTraColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17ErogSpettTraColumn), value, Me.dt750_027.N17ErogSpettTraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17ErogSpettTra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogSpettTraColumn), Me.dt750_027.N17ErogSpettTraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17ErogMusicTra() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogMusicTraColumn), Me.dt750_027.N17ErogMusicTraColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17ErogMusicTraColumn), value, Me.dt750_027.N17ErogMusicTraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17ErogMusicTra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogMusicTraColumn), Me.dt750_027.N17ErogMusicTraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17ErogSoccTra() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogSoccTraColumn), Me.dt750_027.N17ErogSoccTraColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17ErogSoccTraColumn), value, Me.dt750_027.N17ErogSoccTraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17ErogSoccTra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogSoccTraColumn), Me.dt750_027.N17ErogSoccTraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17ErogVeneziaTra() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogVeneziaTraColumn), Me.dt750_027.N17ErogVeneziaTraColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17ErogVeneziaTraColumn), value, Me.dt750_027.N17ErogVeneziaTraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17ErogVeneziaTra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogVeneziaTraColumn), Me.dt750_027.N17ErogVeneziaTraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17ErogCalamStraTra() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogCalamStraTraColumn), Me.dt750_027.N17ErogCalamStraTraColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17ErogCalamStraTraColumn), value, Me.dt750_027.N17ErogCalamStraTraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17ErogCalamStraTra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogCalamStraTraColumn), Me.dt750_027.N17ErogCalamStraTraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17AltriOneriTra() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17AltriOneriTraColumn), Me.dt750_027.N17AltriOneriTraColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17AltriOneriTraColumn), value, Me.dt750_027.N17AltriOneriTraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17AltriOneriTra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17AltriOneriTraColumn), Me.dt750_027.N17AltriOneriTraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c10Tra() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17c10TraColumn), Me.dt750_027.N17c10TraColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17c10TraColumn), value, Me.dt750_027.N17c10TraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c10Tra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17c10TraColumn), Me.dt750_027.N17c10TraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c20Tra() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17c20TraColumn), Me.dt750_027.N17c20TraColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17c20TraColumn), value, Me.dt750_027.N17c20TraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c20Tra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17c20TraColumn), Me.dt750_027.N17c20TraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c21Tra() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17c21TraColumn), Me.dt750_027.N17c21TraColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17c21TraColumn), value, Me.dt750_027.N17c21TraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c21Tra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17c21TraColumn), Me.dt750_027.N17c21TraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c22Tra() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17c22TraColumn), Me.dt750_027.N17c22TraColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17c22TraColumn), value, Me.dt750_027.N17c22TraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c22Tra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17c22TraColumn), Me.dt750_027.N17c22TraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c23Tra() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17c23TraColumn), Me.dt750_027.N17c23TraColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17c23TraColumn), value, Me.dt750_027.N17c23TraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c23Tra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17c23TraColumn), Me.dt750_027.N17c23TraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c26Tra() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17c26TraColumn), Me.dt750_027.N17c26TraColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17c26TraColumn), value, Me.dt750_027.N17c26TraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c26Tra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17c26TraColumn), Me.dt750_027.N17c26TraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17ErogONLUSTra() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogONLUSTraColumn), Me.dt750_027.N17ErogONLUSTraColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17ErogONLUSTraColumn), value, Me.dt750_027.N17ErogONLUSTraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17ErogONLUSTra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogONLUSTraColumn), Me.dt750_027.N17ErogONLUSTraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17ErogOVTra() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogOVTraColumn), Me.dt750_027.N17ErogOVTraColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17ErogOVTraColumn), value, Me.dt750_027.N17ErogOVTraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17ErogOVTra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogOVTraColumn), Me.dt750_027.N17ErogOVTraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N18c7Tra() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N18c7TraColumn), Me.dt750_027.N18c7TraColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N18c7TraColumn), value, Me.dt750_027.N18c7TraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N18c7Tra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N18c7TraColumn), Me.dt750_027.N18c7TraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N23Tra() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N23TraColumn), Me.dt750_027.N23TraColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N23TraColumn), value, Me.dt750_027.N23TraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N23Tra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N23TraColumn), Me.dt750_027.N23TraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N24Tra() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N24TraColumn), Me.dt750_027.N24TraColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N24TraColumn), value, Me.dt750_027.N24TraColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
