namespace LibreriaHotel.Model
{
    /// <summary>The entries of the context menus of the tableau and planning rooms and bookings.</summary>
    public enum TipiMenuItem
    {
        NuovaPrenotazione,
        PrenotazioneRapida,
        PrenotazioneBase,
        PrenotazioneEsterna,
        Prenotazione,
        ApriPrennotazione,
        CheckIn,
        CheckInPassanti,
        CambioCamera,
        Messaggi,
        Preconto,
        PreConto,
        Conto,
        Addebiti,
        BloccaAddebiti,
        SbloccaAddebiti,
        Chiusura,
        ChiusuraCamera,
        Riapertura,
        RiaperturaCamera,
        DaRifare,
        Rifatta,
        Ausilio,
        SchedaNotifica
    }
}
