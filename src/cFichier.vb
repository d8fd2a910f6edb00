Public Class cFichier
    Public Property ZoneRegroupement As Integer
    Public Property ZoneLiv As String
    Public Property Semaine_Livraison As Integer
    Public Property JourChargement As String
    Public Property JourDepart As String
    Public Property NomClient As String
    Public Property NumCli As String
    Public Property Accessibilite As String
    Public Property IntituleAdresse As String
    Public Property Adresse1 As String
    Public Property Adresse2 As String
    Public Property CodePostal As String
    Public Property Ville As String
    Public Property TypeAdresse As String
    ''' <summary>
    ''' Pallet count for PVC items, recomputed from the quantity fields on each read; the setter
    ''' stores nothing, so assigning it has no effect.
    ''' </summary>
    Public Property QtePal_Pvc As Integer
        Get
            ' A complete frame takes two places and a sash one, so 3 complete frames and 5 sashes
            ' give 11 places.
            Dim vPlaces As Integer = QteChassisCompletPvc * 2 + QteOuvrantPvc
            ' Places and glazing are each rounded up to whole pallets of 10 separately: 11 places
            ' and 0 glazing give 2 + 0 = 2 pallets.
            Return (vPlaces \ 10) + IIf(vPlaces Mod 10 <> 0, 1, 0) + (QteVitragePvc \ 10) + IIf(QteVitragePvc Mod 10 <> 0, 1, 0)
        End Get
        Set(value As Integer)

        End Set
    End Property
    Public Property QtePal_Alu As Integer
        Get
            Dim vPlaces As Integer = QteChassisCompletAlu * 2 + QteOuvrantAlu
            ' Same rule as PVC with 8 per pallet: 4 complete frames and 1 sash give 9 places, so 2
            ' pallets.
            Return (vPlaces \ 8) + IIf(vPlaces Mod 8 <> 0, 1, 0) + (QteVitrageAlu \ 8) + IIf(QteVitrageAlu Mod 8 <> 0, 1, 0)
        End Get
        Set(value As Integer)

        End Set
    End Property
    Public Property QtePalVol As Integer = 0
    Public Property Livraison_Info As String
    Public Property IndiceCamion As String
    Public Property IndiceLivraison As String
    Public Property Id_Camion As Integer = -1
    Public Property bAff As Boolean = True
    Public Property iOrdre As Integer
    Public Property lgMax_Dormant As Integer = 0
    ''' <summary>
    ''' These quantities default to zero, so both pallet counts read 0 until some are set.
    ''' </summary>
    Public Property QteChassisCompletPvc As Integer = 0
    Public Property QteDormantSeulPvc As Integer = 0
    Public Property QteOuvrantPvc As Integer = 0
    Public Property QteVitragePvc As Integer = 0
    Public Property QteChassisCompletAlu As Integer = 0
    Public Property QteDormantSeulAlu As Integer = 0
    Public Property QteOuvrantAlu As Integer = 0
    Public Property QteVitrageAlu As Integer = 0
    Public Property QteVolet As Integer = 0
    Public Property QteBois As Integer = 0
    Public Property QtePor As Integer = 0
End Class
