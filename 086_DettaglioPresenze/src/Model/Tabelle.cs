namespace DettaglioPresenze.Model
{
    /// <summary>
    /// The records the occupancy detail reads: the reservations' own, the property the hotel
    /// library's.
    /// </summary>
    public class Reparti : Prenotazioni.Model.Reparti { }

    public class Servizi : Prenotazioni.Model.Servizi { }

    public class Clifor : Prenotazioni.Model.Clifor { }

    public class Ctrhotel : Prenotazioni.Model.Ctrhotel { }

    public class Tipologierisorse : Prenotazioni.Model.Tipologierisorse { }

    public class Risorse : Prenotazioni.Model.Risorse { }

    public class Strutturericettive : LibreriaHotel.Model.Strutturericettive { }

    /// <summary>
    /// A charge of the day, with the channel it counts under (the charge point's, or the
    /// reservation's when its Stato is "EA").
    /// </summary>
    public class Addebiti : Prenotazioni.Model.Addebiti
    {
        private int? canaleaddebito;
        public int? CanaleAddebito { get { return canaleaddebito; } set { canaleaddebito = value; OnPropertyChanged("CanaleAddebito"); } }
    }
}
