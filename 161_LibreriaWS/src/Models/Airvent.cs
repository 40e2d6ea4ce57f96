namespace LibreriaWS.Models
{
    /// <summary>
    /// A card operation for the Airvent door-lock server at IndirizzoIP:Porta: Tipo "KR" writes a
    /// new card for the room and the stay, "RM" removes the card IdCarta.
    /// </summary>
    public class AirventRequest
    {
        public string IndirizzoIP { get; set; }
        public int Porta { get; set; }
        public string Tipo { get; set; }
        public string IdCarta { get; set; }
        public string Camera { get; set; }
        public int ProgressivoCartaCamera { get; set; }
        public string Nome { get; set; }
        public DateTime DataArrivo { get; set; }
        public DateTime DataPartenza { get; set; }
        public int IdComponente { get; set; }
    }

    /// <summary>The lock server's reply: Success, and the Id of the card written.</summary>
    public class AirventResponse
    {
        public bool Success { get; set; }
        public int Id { get; set; }
        public string Errore { get; set; }
    }
}
