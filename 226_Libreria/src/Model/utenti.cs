using System;

namespace Libreria.Model
{
    /// <summary>
    /// Operatori software del gestionale
    /// </summary>
    public class utenti
    {

        ///<summary>Codice utente</summary>
        public string Codice { get; set; }

        ///<summary>Descrizione utente</summary>
        public string Descrizione { get; set; }

        ///<summary>Password di accesso</summary>
        public string Password { get; set; }

        ///<summary>Periodo validità password</summary>
        public short? ValiditaPassword { get; set; }

        ///<summary>Data scadenza validità password</summary>
        public DateTime? ScadenzaPassword { get; set; }

        ///<summary>Data ultima modifica password</summary>
        public DateTime? DataPassword { get; set; }

        ///<summary>Tipo Profilo</summary> 
        public short IdProfilo { get; set; }

        ///<summary>Skin corrente</summary>
        public byte? IdSkin { get; set; }

        ///<summary>Tecnico</summary>
        public int? IdTecnico { get; set; }

        ///<summary>Tipo ricerca anagrafica</summary>
        public string TipoRicercaAnagrafica { get; set; }

        ///<summary>Gruppo anagrafico corrente</summary>
        public string GruppoCorrente { get; set; }

        ///<summary>Azienda anagrafica corrente</summary>
        public short? IdAziendaCorrente { get; set; }

        ///<summary>Attività anagrafica corrente</summary>
        public int? IdAttivitaCorrente { get; set; }

        ///<summary>Mese corrente</summary>
        public int? MeseCorrente { get; set; }

        ///<summary>Anno corrente</summary>
        public int? AnnoCorrente { get; set; }

        ///<summary>Coefficiente zoom visualizzazione booking</summary>
        public int? CoefficienteZoomVisualizzazioneBooking { get; set; }

        ///<summary>Numero utenze in licenza</summary>
        public int? LicenzaUso { get; set; }

        ///<summary>Identificativo univoco operatore</summary>
        public int Id { get; set; }

        ///<summary>Abilitato accesso utenze app</summary>
        public bool? swAbilitatoApp { get; set; }

        ///<summary>Disabilita modifica eventi ottimizzazione</summary>
        public bool? swDisabilitaModificaEventi { get; set; }

        ///<summary>Disabilita modifica prezzi e sconti</summary>
        public bool? swDisabilitaModificaPrezzi { get; set; }



        ///Tipi profili
        public virtual profili profili { get; set; }






        /// <summary>
        /// Costruttore
        /// </summary>
        public utenti()
        {
        }

    }
}
