namespace PrevisioneIncassi.Model
{
    /// <summary>
    /// The customer the forecast reads and filters by: the reservations' own record.
    /// </summary>
    public class Clifor : Prenotazioni.Model.Clifor { }

    /// <summary>
    /// A channel ("C") or market ("M") the forecast filters by: the reservations' own record.
    /// </summary>
    public class Canali : Prenotazioni.Model.Canali { }

    /// <summary>
    /// The lodging property the forecast is made for: the hotel library's record.
    /// </summary>
    public class Strutturericettive : LibreriaHotel.Model.Strutturericettive { }
}
