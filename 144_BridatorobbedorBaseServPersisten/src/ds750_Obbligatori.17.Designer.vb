Option Strict Off
Option Explicit On

Partial Public Class ds750_Obbligatori
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_027Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public ReadOnly Property N17MutuiAgrTra(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17MutuiAgrTraColumn), Me.dt750_027.N17MutuiAgrTraColumn.ColumnName, bolNegative),Long)
            End Get
        End Property

        Public Property N17MutuiAgrNewTra As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17MutuiAgrNewTraColumn), Me.dt750_027.N17MutuiAgrNewTraColumn.ColumnName, false),Long)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dt750_027.N17MutuiAgrNewTraColumn), value, Me.dt750_027.N17MutuiAgrNewTraColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17MutuiAgrNewTra(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17MutuiAgrNewTraColumn), Me.dt750_027.N17MutuiAgrNewTraColumn.ColumnName, bolNegative),Long)
            End Get
        End Property

        Public Property N17MutuiImmTra As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17MutuiImmTraColumn), Me.dt750_027.N17MutuiImmTraColumn.ColumnName, false),Long)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dt750_027.N17MutuiImmTraColumn), value, Me.dt750_027.N17MutuiImmTraColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17MutuiImmTra(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17MutuiImmTraColumn), Me.dt750_027.N17MutuiImmTraColumn.ColumnName, bolNegative),Long)
            End Get
        End Property

        Public Property N17MutuiManTra As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17MutuiManTraColumn), Me.dt750_027.N17MutuiManTraColumn.ColumnName, false),Long)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dt750_027.N17MutuiManTraColumn), value, Me.dt750_027.N17MutuiManTraColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17MutuiManTra(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17MutuiManTraColumn), Me.dt750_027.N17MutuiManTraColumn.ColumnName, bolNegative),Long)
            End Get
        End Property

        Public Property N17SpeseTra As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17SpeseTraColumn), Me.dt750_027.N17SpeseTraColumn.ColumnName, false),Long)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dt750_027.N17SpeseTraColumn), value, Me.dt750_027.N17SpeseTraColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17SpeseTra(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17SpeseTraColumn), Me.dt750_027.N17SpeseTraColumn.ColumnName, bolNegative),Long)
            End Get
        End Property

        Public Property N17ErogStudioTra As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17ErogStudioTraColumn), Me.dt750_027.N17ErogStudioTraColumn.ColumnName, false),Long)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dt750_027.N17ErogStudioTraColumn), value, Me.dt750_027.N17ErogStudioTraColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17ErogStudioTra(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17ErogStudioTraColumn), Me.dt750_027.N17ErogStudioTraColumn.ColumnName, bolNegative),Long)
            End Get
        End Property

        Public Property N17ErogSpettTra As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17ErogSpettTraColumn), Me.dt750_027.N17ErogSpettTraColumn.ColumnName, false),Long)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dt750_027.N17ErogSpettTraColumn), value, Me.dt750_027.N17ErogSpettTraColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17ErogSpettTra(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17ErogSpettTraColumn), Me.dt750_027.N17ErogSpettTraColumn.ColumnName, bolNegative),Long)
            End Get
        End Property

        Public Property N17ErogMusicTra As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17ErogMusicTraColumn), Me.dt750_027.N17ErogMusicTraColumn.ColumnName, false),Long)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dt750_027.N17ErogMusicTraColumn), value, Me.dt750_027.N17ErogMusicTraColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17ErogMusicTra(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17ErogMusicTraColumn), Me.dt750_027.N17ErogMusicTraColumn.ColumnName, bolNegative),Long)
            End Get
        End Property

        Public Property N17ErogSoccTra As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17ErogSoccTraColumn), Me.dt750_027.N17ErogSoccTraColumn.ColumnName, false),Long)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dt750_027.N17ErogSoccTraColumn), value, Me.dt750_027.N17ErogSoccTraColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17ErogSoccTra(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17ErogSoccTraColumn), Me.dt750_027.N17ErogSoccTraColumn.ColumnName, bolNegative),Long)
            End Get
        End Property

        Public Property N17ErogVeneziaTra As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17ErogVeneziaTraColumn), Me.dt750_027.N17ErogVeneziaTraColumn.ColumnName, false),Long)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dt750_027.N17ErogVeneziaTraColumn), value, Me.dt750_027.N17ErogVeneziaTraColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17ErogVeneziaTra(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17ErogVeneziaTraColumn), Me.dt750_027.N17ErogVeneziaTraColumn.ColumnName, bolNegative),Long)
            End Get
        End Property

        Public Property N17ErogCalamStraTra As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17ErogCalamStraTraColumn), Me.dt750_027.N17ErogCalamStraTraColumn.ColumnName, false),Long)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dt750_027.N17ErogCalamStraTraColumn), value, Me.dt750_027.N17ErogCalamStraTraColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17ErogCalamStraTra(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17ErogCalamStraTraColumn), Me.dt750_027.N17ErogCalamStraTraColumn.ColumnName, bolNegative),Long)
            End Get
        End Property

        Public Property N17AltriOneriTra As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17AltriOneriTraColumn), Me.dt750_027.N17AltriOneriTraColumn.ColumnName, false),Long)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dt750_027.N17AltriOneriTraColumn), value, Me.dt750_027.N17AltriOneriTraColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17AltriOneriTra(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17AltriOneriTraColumn), Me.dt750_027.N17AltriOneriTraColumn.ColumnName, bolNegative),Long)
            End Get
        End Property

        Public Property N17c10Tra As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c10TraColumn), Me.dt750_027.N17c10TraColumn.ColumnName, false),Long)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dt750_027.N17c10TraColumn), value, Me.dt750_027.N17c10TraColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17c10Tra(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c10TraColumn), Me.dt750_027.N17c10TraColumn.ColumnName, bolNegative),Long)
            End Get
        End Property

        Public Property N17c20Tra As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c20TraColumn), Me.dt750_027.N17c20TraColumn.ColumnName, false),Long)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dt750_027.N17c20TraColumn), value, Me.dt750_027.N17c20TraColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17c20Tra(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c20TraColumn), Me.dt750_027.N17c20TraColumn.ColumnName, bolNegative),Long)
            End Get
        End Property

        Public Property N17c21Tra As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c21TraColumn), Me.dt750_027.N17c21TraColumn.ColumnName, false),Long)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dt750_027.N17c21TraColumn), value, Me.dt750_027.N17c21TraColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17c21Tra(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c21TraColumn), Me.dt750_027.N17c21TraColumn.ColumnName, bolNegative),Long)
            End Get
        End Property

        Public Property N17c22Tra As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c22TraColumn), Me.dt750_027.N17c22TraColumn.ColumnName, false),Long)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dt750_027.N17c22TraColumn), value, Me.dt750_027.N17c22TraColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17c22Tra(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c22TraColumn), Me.dt750_027.N17c22TraColumn.ColumnName, bolNegative),Long)
            End Get
        End Property

        Public Property N17c23Tra As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c23TraColumn), Me.dt750_027.N17c23TraColumn.ColumnName, false),Long)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dt750_027.N17c23TraColumn), value, Me.dt750_027.N17c23TraColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17c23Tra(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c23TraColumn), Me.dt750_027.N17c23TraColumn.ColumnName, bolNegative),Long)
            End Get
        End Property

        Public Property N17c26Tra As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c26TraColumn), Me.dt750_027.N17c26TraColumn.ColumnName, false),Long)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dt750_027.N17c26TraColumn), value, Me.dt750_027.N17c26TraColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17c26Tra(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c26TraColumn), Me.dt750_027.N17c26TraColumn.ColumnName, bolNegative),Long)
            End Get
        End Property

        Public Property N17ErogONLUSTra As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17ErogONLUSTraColumn), Me.dt750_027.N17ErogONLUSTraColumn.ColumnName, false),Long)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dt750_027.N17ErogONLUSTraColumn), value, Me.dt750_027.N17ErogONLUSTraColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17ErogONLUSTra(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17ErogONLUSTraColumn), Me.dt750_027.N17ErogONLUSTraColumn.ColumnName, bolNegative),Long)
            End Get
        End Property

        Public Property N17ErogOVTra As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17ErogOVTraColumn), Me.dt750_027.N17ErogOVTraColumn.ColumnName, false),Long)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dt750_027.N17ErogOVTraColumn), value, Me.dt750_027.N17ErogOVTraColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17ErogOVTra(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17ErogOVTraColumn), Me.dt750_027.N17ErogOVTraColumn.ColumnName, bolNegative),Long)
            End Get
        End Property

        Public Property N18c7Tra As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N18c7TraColumn), Me.dt750_027.N18c7TraColumn.ColumnName, false),Long)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dt750_027.N18c7TraColumn), value, Me.dt750_027.N18c7TraColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N18c7Tra(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N18c7TraColumn), Me.dt750_027.N18c7TraColumn.ColumnName, bolNegative),Long)
            End Get
        End Property

        Public Property N23Tra As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N23TraColumn), Me.dt750_027.N23TraColumn.ColumnName, false),Long)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dt750_027.N23TraColumn), value, Me.dt750_027.N23TraColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N23Tra(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N23TraColumn), Me.dt750_027.N23TraColumn.ColumnName, bolNegative),Long)
            End Get
        End Property

        Public Property N24Tra As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N24TraColumn), Me.dt750_027.N24TraColumn.ColumnName, false),Long)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dt750_027.N24TraColumn), value, Me.dt750_027.N24TraColumn.ColumnName)
            End Set
        End Property
    End Class
    
End Class
