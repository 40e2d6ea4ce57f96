using System;
using System.Linq;
using Libreria;
using Libreria.DataContext;
using LibreriaWS;
using Main.DataAccess;
using Main.Model;

namespace Main
{
    /// <summary>Esito del controllo dell'attivazione.</summary>
    public enum TipoAttivazione
    {
        AttivazioneOk,
        AttivazionePostazioni,
        AttivazioneNumero
    }

    /// <summary>
    /// Controllo dell'attivazione della licenza: il codice di attivazione registrato deve essere
    /// quello che il servizio delle attivazioni dà per la licenza e il suo seriale, e il terminale deve
    /// rientrare nelle postazioni acquistate. Registra il terminale tra gli accessi, li chiude all'uscita
    /// e riporta i moduli attivi dell'anno dal servizio.
    /// </summary>
    public static class ControlloAttivazione
    {
        public static TipoAttivazione CtrAttivazione()
        {
            var provider = new AttivazioneProvider();
            Attivazione attivazione = provider.GetAttivazione();
            if (attivazione == null)
                return TipoAttivazione.AttivazioneNumero;

            int licenzauso = Convert.ToInt32(InfoGlobali.LicenzaUso);
            Libreria.Model.cliente cliente;
            using (var db = new LibreriaSystemContext())
                cliente = db.cliente.First(x => x.LicenzaUso == licenzauso);

            if (!CodiceConfermato(EndPoints.CreaIstanzaWSAttivazioni(), InfoGlobali.LicenzaUso, cliente.SerialeAttivazione, cliente.Attivazione))
                return TipoAttivazione.AttivazioneNumero;

            Accessi accesso = provider.GetAccessi();
            if (accesso == null && attivazione.NrAccessi >= cliente.NrPostazioni)
                return TipoAttivazione.AttivazionePostazioni;

            provider.AggiornaAccessi(new Accessi { Id = InfoGlobali.NomeTerminale, Utente = InfoGlobali.CodiceUtente, UltimoAccesso = DateTime.Now });
            return TipoAttivazione.AttivazioneOk;
        }

        /// <summary>
        /// Il codice di attivazione registrato è quello che il servizio delle attivazioni dà per la licenza e il
        /// suo seriale; un rifiuto, una risposta senza codice o nessuna risposta non lo confermano.
        /// </summary>
        public static bool CodiceConfermato(LibreriaWS.WSAttivazioni.WSAttivazioniSoapClient ws, string licenzauso, string seriale, string attivazione)
        {
            try
            {
                var risposta = ws.ScaricaAttivazioneSoftware(licenzauso, seriale);
                return string.IsNullOrEmpty(risposta.Errore) && !string.IsNullOrEmpty(risposta.Codice) && risposta.Codice == attivazione;
            }
            catch (Exception)
            {
                return false;
            }
        }

        /// <summary>Riporta dal servizio delle attivazioni i moduli attivi dell'anno corrente.</summary>
        public static void CtrModuliAttivi()
        {
            int anno = DateTime.Today.Year;
            try
            {
                var ws = EndPoints.CreaIstanzaWSAttivazioni();
                var moduli = ws.ScaricaModuliAnno(Convert.ToInt32(InfoGlobali.LicenzaUso), anno);
                if (moduli != null)
                    new AttivazioneProvider().RegistraModuliAnno(anno, moduli.ToList());
            }
            catch (Exception)
            {
                // Senza risposta del servizio restano i moduli registrati, con le loro scadenze.
            }
        }

        /// <summary>Libera il posto del terminale all'uscita.</summary>
        public static void ChiudiAccessi()
        {
            new AttivazioneProvider().AggiornaAccessi();
        }
    }
}
