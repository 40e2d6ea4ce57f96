Partial Public Class ds750_Obbligatori
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class _750_027Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public ReadOnly Property N24Tra(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N24TraColumn), dt750_027.N24TraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N25Tra() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N25TraColumn), dt750_027.N25TraColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.N25TraColumn), value, dt750_027.N25TraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N25Tra(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N25TraColumn), dt750_027.N25TraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ProvNolImbarTra() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.ProvNolImbarTraColumn), dt750_027.ProvNolImbarTraColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.ProvNolImbarTraColumn), value, dt750_027.ProvNolImbarTraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ProvNolImbarTra(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.ProvNolImbarTraColumn), dt750_027.ProvNolImbarTraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N16SommeMan() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N16SommeManColumn), dt750_027.N16SommeManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.N16SommeManColumn), value, dt750_027.N16SommeManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N16SommeMan(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N16SommeManColumn), dt750_027.N16SommeManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N16ContrMan() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N16ContrManColumn), dt750_027.N16ContrManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.N16ContrManColumn), value, dt750_027.N16ContrManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N16ContrMan(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N16ContrManColumn), dt750_027.N16ContrManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N16IndenMan() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N16IndenManColumn), dt750_027.N16IndenManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.N16IndenManColumn), value, dt750_027.N16IndenManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N16IndenMan(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N16IndenManColumn), dt750_027.N16IndenManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N16EnasarcoMan() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N16EnasarcoManColumn), dt750_027.N16EnasarcoManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.N16EnasarcoManColumn), value, dt750_027.N16EnasarcoManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N16EnasarcoMan(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N16EnasarcoManColumn), dt750_027.N16EnasarcoManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N16c1Man() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N16c1ManColumn), dt750_027.N16c1ManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.N16c1ManColumn), value, dt750_027.N16c1ManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N16c1Man(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N16c1ManColumn), dt750_027.N16c1ManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17MutuiAgrMan() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N17MutuiAgrManColumn), dt750_027.N17MutuiAgrManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.N17MutuiAgrManColumn), value, dt750_027.N17MutuiAgrManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17MutuiAgrMan(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N17MutuiAgrManColumn), dt750_027.N17MutuiAgrManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17MutuiAgrNewMan() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N17MutuiAgrNewManColumn), dt750_027.N17MutuiAgrNewManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.N17MutuiAgrNewManColumn), value, dt750_027.N17MutuiAgrNewManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17MutuiAgrNewMan(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N17MutuiAgrNewManColumn), dt750_027.N17MutuiAgrNewManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17MutuiImmMan() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N17MutuiImmManColumn), dt750_027.N17MutuiImmManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.N17MutuiImmManColumn), value, dt750_027.N17MutuiImmManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17MutuiImmMan(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N17MutuiImmManColumn), dt750_027.N17MutuiImmManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17MutuiManMan() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N17MutuiManManColumn), dt750_027.N17MutuiManManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.N17MutuiManManColumn), value, dt750_027.N17MutuiManManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17MutuiManMan(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N17MutuiManManColumn), dt750_027.N17MutuiManManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17SpeseMan() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N17SpeseManColumn), dt750_027.N17SpeseManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.N17SpeseManColumn), value, dt750_027.N17SpeseManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17SpeseMan(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N17SpeseManColumn), dt750_027.N17SpeseManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17ErogStudioMan() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N17ErogStudioManColumn), dt750_027.N17ErogStudioManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.N17ErogStudioManColumn), value, dt750_027.N17ErogStudioManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17ErogStudioMan(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N17ErogStudioManColumn), dt750_027.N17ErogStudioManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17ErogSpettMan() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N17ErogSpettManColumn), dt750_027.N17ErogSpettManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.N17ErogSpettManColumn), value, dt750_027.N17ErogSpettManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17ErogSpettMan(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N17ErogSpettManColumn), dt750_027.N17ErogSpettManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17ErogMusicMan() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N17ErogMusicManColumn), dt750_027.N17ErogMusicManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.N17ErogMusicManColumn), value, dt750_027.N17ErogMusicManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17ErogMusicMan(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N17ErogMusicManColumn), dt750_027.N17ErogMusicManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17ErogSoccMan() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N17ErogSoccManColumn), dt750_027.N17ErogSoccManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.N17ErogSoccManColumn), value, dt750_027.N17ErogSoccManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17ErogSoccMan(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N17ErogSoccManColumn), dt750_027.N17ErogSoccManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17ErogVeneziaMan() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N17ErogVeneziaManColumn), dt750_027.N17ErogVeneziaManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.N17ErogVeneziaManColumn), value, dt750_027.N17ErogVeneziaManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17ErogVeneziaMan(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N17ErogVeneziaManColumn), dt750_027.N17ErogVeneziaManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17ErogCalamStraMan() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N17ErogCalamStraManColumn), dt750_027.N17ErogCalamStraManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.N17ErogCalamStraManColumn), value, dt750_027.N17ErogCalamStraManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17ErogCalamStraMan(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N17ErogCalamStraManColumn), dt750_027.N17ErogCalamStraManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17AltriOneriMan() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N17AltriOneriManColumn), dt750_027.N17AltriOneriManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.N17AltriOneriManColumn), value, dt750_027.N17AltriOneriManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17AltriOneriMan(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N17AltriOneriManColumn), dt750_027.N17AltriOneriManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c10Man() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N17c10ManColumn), dt750_027.N17c10ManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.N17c10ManColumn), value, dt750_027.N17c10ManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c10Man(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N17c10ManColumn), dt750_027.N17c10ManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c20Man() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N17c20ManColumn), dt750_027.N17c20ManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.N17c20ManColumn), value, dt750_027.N17c20ManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c20Man(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N17c20ManColumn), dt750_027.N17c20ManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c21Man() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N17c21ManColumn), dt750_027.N17c21ManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.N17c21ManColumn), value, dt750_027.N17c21ManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c21Man(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N17c21ManColumn), dt750_027.N17c21ManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class
