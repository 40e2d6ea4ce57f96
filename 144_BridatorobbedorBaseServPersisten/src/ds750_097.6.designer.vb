Imports System
Imports System.Data

Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_097
    Inherits DataSetBase

    Partial Public Class _750_097Row
        Inherits DataRowBase

#Region "Gestione Colonne"
        ''' <summary>
        ''' PRIVACY Gestione Persistenza Dati (GPD)
        ''' PRIORITY Valore di competenza per l'anno 
        '''(H-4) 
        ''' MAX_LENGTH 4
        ''' FORMAT ####
        ''' </summary>
        Public Property AnnoH4() As String
            Get
                Return Me.GetFieldString(Me(dt750_097.AnnoH4Column), dt750_097.AnnoH4Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_097.AnnoH4Column), Value, dt750_097.AnnoH4Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' PRIVACY Gestione Persistenza Dati (GPD)
        ''' PRIORITY Rata I  (H-4) 
        ''' MAX_LENGTH 15
        ''' FORMAT ###.###.###.###.###
        ''' </summary>
        Public Property RataIH4() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.RataIH4Column), dt750_097.RataIH4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_097.RataIH4Column), Value, dt750_097.RataIH4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RataIH4(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.RataIH4Column), dt750_097.RataIH4Column.ColumnName, bolNegative)
            End Get

        End Property

        ''' <summary>
        ''' PRIVACY Gestione Persistenza Dati (GPD)
        ''' PRIORITY Rata II  (H-4) 
        ''' MAX_LENGTH 15
        ''' FORMAT ###.###.###.###.###
        ''' </summary>
        Public Property RataIIH4() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.RataIIH4Column), dt750_097.RataIIH4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_097.RataIIH4Column), Value, dt750_097.RataIIH4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RataIIH4(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.RataIIH4Column), dt750_097.RataIIH4Column.ColumnName, bolNegative)
            End Get

        End Property

        ''' <summary>
        ''' PRIVACY Gestione Persistenza Dati (GPD)
        ''' PRIORITY Rata III  (H-4) 
        ''' MAX_LENGTH 15
        ''' FORMAT ###.###.###.###.###
        ''' </summary>
        Public Property RataIIIH4() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.RataIIIH4Column), dt750_097.RataIIIH4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_097.RataIIIH4Column), Value, dt750_097.RataIIIH4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RataIIIH4(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.RataIIIH4Column), dt750_097.RataIIIH4Column.ColumnName, bolNegative)
            End Get

        End Property

        ''' <summary>
        ''' PRIVACY Gestione Persistenza Dati (GPD)
        ''' PRIORITY Rata IV  (H-4) 
        ''' MAX_LENGTH 15
        ''' FORMAT ###.###.###.###.###
        ''' </summary>
        Public Property RataIVH4() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.RataIVH4Column), dt750_097.RataIVH4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_097.RataIVH4Column), Value, dt750_097.RataIVH4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RataIVH4(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.RataIVH4Column), dt750_097.RataIVH4Column.ColumnName, bolNegative)
            End Get

        End Property

        ''' <summary>
        ''' PRIVACY Gestione Persistenza Dati (GPD)
        ''' PRIORITY Rata V  (H-4) 
        ''' MAX_LENGTH 15
        ''' FORMAT ###.###.###.###.###
        ''' </summary>
        Public Property RataVH4() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.RataVH4Column), dt750_097.RataVH4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_097.RataVH4Column), Value, dt750_097.RataVH4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RataVH4(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.RataVH4Column), dt750_097.RataVH4Column.ColumnName, bolNegative)
            End Get

        End Property

        ''' <summary>
        ''' PRIVACY Gestione Persistenza Dati (GPD)
        ''' PRIORITY Valore di competenza per l'anno 
        '''(H-3) 
        ''' MAX_LENGTH 4
        ''' FORMAT ####
        ''' </summary>
        Public Property Anno3H() As String
            Get
                Return Me.GetFieldString(Me(dt750_097.Anno3HColumn), dt750_097.Anno3HColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_097.Anno3HColumn), Value, dt750_097.Anno3HColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' PRIVACY Gestione Persistenza Dati (GPD)
        ''' PRIORITY Rata I  (H-3) 
        ''' MAX_LENGTH 15
        ''' FORMAT ###.###.###.###.###
        ''' </summary>
        Public Property RataI3H() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.RataI3HColumn), dt750_097.RataI3HColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_097.RataI3HColumn), Value, dt750_097.RataI3HColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RataI3H(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.RataI3HColumn), dt750_097.RataI3HColumn.ColumnName, bolNegative)
            End Get

        End Property

        ''' <summary>
        ''' PRIVACY Gestione Persistenza Dati (GPD)
        ''' PRIORITY Rata II  (H-3) 
        ''' MAX_LENGTH 15
        ''' FORMAT ###.###.###.###.###
        ''' </summary>
        Public Property RataII3H() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.RataII3HColumn), dt750_097.RataII3HColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_097.RataII3HColumn), Value, dt750_097.RataII3HColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RataII3H(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.RataII3HColumn), dt750_097.RataII3HColumn.ColumnName, bolNegative)
            End Get

        End Property

        ''' <summary>
        ''' PRIVACY Gestione Persistenza Dati (GPD)
        ''' PRIORITY Rata III  (H-3) 
        ''' MAX_LENGTH 15
        ''' FORMAT ###.###.###.###.###
        ''' </summary>
        Public Property RataIII3H() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.RataIII3HColumn), dt750_097.RataIII3HColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_097.RataIII3HColumn), Value, dt750_097.RataIII3HColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RataIII3H(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.RataIII3HColumn), dt750_097.RataIII3HColumn.ColumnName, bolNegative)
            End Get

        End Property

        ''' <summary>
        ''' PRIVACY Gestione Persistenza Dati (GPD)
        ''' PRIORITY Rata IV  (H-3) 
        ''' MAX_LENGTH 15
        ''' FORMAT ###.###.###.###.###
        ''' </summary>
        Public Property RataIV3H() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.RataIV3HColumn), dt750_097.RataIV3HColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_097.RataIV3HColumn), Value, dt750_097.RataIV3HColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RataIV3H(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.RataIV3HColumn), dt750_097.RataIV3HColumn.ColumnName, bolNegative)
            End Get

        End Property

        ''' <summary>
        ''' PRIVACY Gestione Persistenza Dati (GPD)
        ''' PRIORITY Rata V  (H-3) 
        ''' MAX_LENGTH 15
        ''' FORMAT ###.###.###.###.###
        ''' </summary>
        Public Property RataV3H() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.RataV3HColumn), dt750_097.RataV3HColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_097.RataV3HColumn), Value, dt750_097.RataV3HColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RataV3H(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.RataV3HColumn), dt750_097.RataV3HColumn.ColumnName, bolNegative)
            End Get

        End Property

        ''' <summary>
        ''' PRIVACY Gestione Persistenza Dati (GPD)
        ''' PRIORITY Valore di competenza per l'anno 
        '''(H-8) 
        ''' MAX_LENGTH 4
        ''' FORMAT ####
        ''' </summary>
        Public Property AnnoH8() As String
            Get
                Return Me.GetFieldString(Me(dt750_097.AnnoH8Column), dt750_097.AnnoH8Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_097.AnnoH8Column), Value, dt750_097.AnnoH8Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' PRIVACY Gestione Persistenza Dati (GPD)
        ''' PRIORITY Rata III ex articolo 11 del decreto legge 16/2012 (H-8) 
        ''' MAX_LENGTH 15
        ''' FORMAT ###.###.###.###.###
        ''' </summary>
        Public Property DiCuiCredH8() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.DiCuiCredH8Column), dt750_097.DiCuiCredH8Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_097.DiCuiCredH8Column), Value, dt750_097.DiCuiCredH8Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DiCuiCredH8(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.DiCuiCredH8Column), dt750_097.DiCuiCredH8Column.ColumnName, bolNegative)
            End Get

        End Property

        ''' <summary>
        ''' PRIVACY Gestione Persistenza Dati (GPD)
        ''' PRIORITY Rata IV ex articolo 11 del decreto legge 16 del 2012 (H-9) 
        ''' MAX_LENGTH 15
        ''' FORMAT ###.###.###.###.###
        ''' </summary>
        Public Property DiCuiCredH9() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.DiCuiCredH9Column), dt750_097.DiCuiCredH9Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_097.DiCuiCredH9Column), Value, dt750_097.DiCuiCredH9Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DiCuiCredH9(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.DiCuiCredH9Column), dt750_097.DiCuiCredH9Column.ColumnName, bolNegative)
            End Get

        End Property

        ''' <summary>
        ''' PRIVACY Gestione Persistenza Dati (GPD)
        ''' PRIORITY Valore di competenza per l'anno 
        '''(I-1) 
        ''' MAX_LENGTH 4
        ''' FORMAT ####
        ''' </summary>
        Public Property AnnoI1() As String
            Get
                Return Me.GetFieldString(Me(dt750_097.AnnoI1Column), dt750_097.AnnoI1Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_097.AnnoI1Column), Value, dt750_097.AnnoI1Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' PRIVACY Gestione Persistenza Dati (GPD)
        ''' PRIORITY Rata I ex articolo 11 del decreto legge 16/2012 (I-1) 
        ''' MAX_LENGTH 15
        ''' FORMAT ###.###.###.###.###
        ''' </summary>
        Public Property DiCuiCredI1() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.DiCuiCredI1Column), dt750_097.DiCuiCredI1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_097.DiCuiCredI1Column), Value, dt750_097.DiCuiCredI1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DiCuiCredI1(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.DiCuiCredI1Column), dt750_097.DiCuiCredI1Column.ColumnName, bolNegative)
            End Get

        End Property

        ''' <summary>
        ''' PRIVACY Gestione Persistenza Dati (GPD)
        ''' PRIORITY Rata VI ex articolo 11 del decreto legge 16/2012 (I-6) 
        ''' MAX_LENGTH 15
        ''' FORMAT ###.###.###.###.###
        ''' </summary>
        Public Property DiCuiCredI6() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.DiCuiCredI6Column), dt750_097.DiCuiCredI6Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_097.DiCuiCredI6Column), Value, dt750_097.DiCuiCredI6Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DiCuiCredI6(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.DiCuiCredI6Column), dt750_097.DiCuiCredI6Column.ColumnName, bolNegative)
            End Get

        End Property

        ''' <summary>
        ''' PRIVACY Gestione Persistenza Dati (GPD)
        ''' PRIORITY Rata VII ex articolo 11 del decreto legge 16/2012 (I-7) 
        ''' MAX_LENGTH 15
        ''' FORMAT ###.###.###.###.###
        ''' </summary>
        Public Property DiCuiCredI7() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.DiCuiCredI7Column), dt750_097.DiCuiCredI7Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_097.DiCuiCredI7Column), Value, dt750_097.DiCuiCredI7Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DiCuiCredI7(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.DiCuiCredI7Column), dt750_097.DiCuiCredI7Column.ColumnName, bolNegative)
            End Get

        End Property

        ''' <summary>
        ''' PRIVACY Gestione Persistenza Dati (GPD)
        ''' PRIORITY Valore di competenza per l'anno 
        '''(I-8) 
        ''' MAX_LENGTH 4
        ''' FORMAT ####
        ''' </summary>
        Public Property AnnoI8() As String
            Get
                Return Me.GetFieldString(Me(dt750_097.AnnoI8Column), dt750_097.AnnoI8Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_097.AnnoI8Column), Value, dt750_097.AnnoI8Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' PRIVACY Gestione Persistenza Dati (GPD)
        ''' PRIORITY Rata I  - di cui credito da mezzanino ai sensi dell'art.1 del DL 16/2012 (L-1) 
        ''' MAX_LENGTH 15
        ''' FORMAT ###.###.###.###.###
        ''' </summary>
        Public Property DiCuiCredMezzL1() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.DiCuiCredMezzL1Column), dt750_097.DiCuiCredMezzL1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_097.DiCuiCredMezzL1Column), Value, dt750_097.DiCuiCredMezzL1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DiCuiCredMezzL1(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.DiCuiCredMezzL1Column), dt750_097.DiCuiCredMezzL1Column.ColumnName, bolNegative)
            End Get

        End Property

        ''' <summary>
        ''' PRIVACY Gestione Persistenza Dati (GPD)
        ''' PRIORITY Rata II  - di cui rata mezzanino ai sensi dell'art.1 del DL 16/2012 (L-1) 
        ''' MAX_LENGTH 15
        ''' FORMAT ###.###.###.###.###
        ''' </summary>
        Public Property RataIMezzL1() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.RataIMezzL1Column), dt750_097.RataIMezzL1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_097.RataIMezzL1Column), Value, dt750_097.RataIMezzL1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RataIMezzL1(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.RataIMezzL1Column), dt750_097.RataIMezzL1Column.ColumnName, bolNegative)
            End Get

        End Property

        ''' <summary>
        ''' PRIVACY Gestione Persistenza Dati (GPD)
        ''' PRIORITY Rata III  - di cui rata mezzanino ai sensi dell'art.1 del DL 16/2012 (L-1) 
        ''' MAX_LENGTH 15
        ''' FORMAT ###.###.###.###.###
        ''' </summary>
        Public Property RataIIMezzL1() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.RataIIMezzL1Column), dt750_097.RataIIMezzL1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_097.RataIIMezzL1Column), Value, dt750_097.RataIIMezzL1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RataIIMezzL1(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.RataIIMezzL1Column), dt750_097.RataIIMezzL1Column.ColumnName, bolNegative)
            End Get

        End Property

        ''' <summary>
        ''' PRIVACY Gestione Persistenza Dati (GPD)
        ''' PRIORITY Rata IV  - di cui rata mezzanino ai sensi dell'art.1 del DL 16/2012 (L-1) 
        ''' MAX_LENGTH 15
        ''' FORMAT ###.###.###.###.###
        ''' </summary>
        Public Property RataIIIMezzL1() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.RataIIIMezzL1Column), dt750_097.RataIIIMezzL1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_097.RataIIIMezzL1Column), Value, dt750_097.RataIIIMezzL1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RataIIIMezzL1(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.RataIIIMezzL1Column), dt750_097.RataIIIMezzL1Column.ColumnName, bolNegative)
            End Get

        End Property

        ''' <summary>
        ''' PRIVACY Gestione Persistenza Dati (GPD)
        ''' PRIORITY Rata I  - di cui credito derivante da obbligazioni terremoto 2009 ai sensi dell'art.11 DL 59/2012
        '''  (L-1) 
        ''' MAX_LENGTH 15
        ''' FORMAT ###.###.###.###.###
        ''' </summary>
        Public Property DiCuiCredSismaL1() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.DiCuiCredSismaL1Column), dt750_097.DiCuiCredSismaL1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_097.DiCuiCredSismaL1Column), Value, dt750_097.DiCuiCredSismaL1Column.ColumnName)
            End Set
        End Property

#End Region
    End Class


End Class
