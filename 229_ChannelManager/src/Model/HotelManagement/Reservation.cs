/*
 * Plain data shapes for a reservation record: Prenotazione keeps contact, dates, amount and card
 * fields flat on one object, with an optional list of Camera entries giving per-room adult and
 * child counts.
 */
using System;
using System.Collections.Generic;

namespace ChannelManager.Model.HotelManagement
{
    public class Prenotazione
    {
        public string IdPrenotazione { get; set; }
        public string Nome { get; set; }
        public string Indirizzo { get; set; }
        public string Citta { get; set; }
        public string Nazione { get; set; }
        public string Email { get; set; }        
        public DateTime DataArrivo { get; set; }
        public DateTime DataPartenza { get; set; }
        /// <summary>
        /// Camere is marked nullable, so code reading it must allow for a missing list, not only an
        /// empty one.
        /// </summary>
        public List<Camera>? Camere { get; set; }
        public decimal ImportoPrenotazione { get; set; }
        public string NumeroCarta { get; set; }
        public string ScadenzaCarta { get; set; }
        public string NomeTitolare { get; set; }
        public string? Note { get; set; }
        public string? Status { get; set; }
        public bool Esito { get; set; }
        public string? TipoCarta { get; set; }
    }

    public class Camera
    {
        public int IdCamera { get; set; }
        public string NomeCamera { get; set; }
        public int NumeroCamera { get; set; }
        public int Adulti { get; set; }
        public int Bambini { get; set; }
    }
}
