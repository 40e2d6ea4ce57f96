/*
 * Reads and updates booking data, each method opening its own LibreriaDBContext and disposing it
 * before returning, so the methods share no state and can be called in any order. One query lists
 * the resource bookings of type "R" that start on a given date, with the room code of the same
 * booking detail; another pair writes and reads an external check-in id on a booking-resource row.
 * The remaining methods copy one structure's interfacing settings of a given kind into a separate
 * object and build a sorted, unselected list of room codes.
 */
using Arrivi.Data;
using Arrivi.Model;
using Arrivi.ViewModel;
using Controlli.Controls;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using LibreriaHotel.Procedure;
using LibreriaModelStampe;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Net.Http;
using System.Windows;
using System.Windows.Controls;

namespace Arrivi.DataAccess
{
    public partial class ArriviProvider
    {
        #region CaricaArrivi
        /// <summary>
        /// DataInizio must equal dataarrivi exactly, so a time part on either side excludes the
        /// row; bookings whose state is "CA" are skipped. The room code is taken from the first
        /// type "C" resource of the same booking detail that has no start date or starts on the
        /// detail's arrival date.
        /// </summary>
        internal ObservableCollection<ElencoRisorse> CaricaArriviRisorse(DateTime dataarrivi)
        {
            ObservableCollection<ElencoRisorse> prenotazioni = new ObservableCollection<ElencoRisorse>();

            using (var conn = new LibreriaDBContext())
            {
                var query = conn.prenotazionirisorse.Where(prerisorse =>
                        prerisorse.DataInizio == dataarrivi &&
                        prerisorse.risorse.tipologierisorse.Tipo == "R" &&
                        prerisorse.prenotazionidettaglio.prenotazioni.Stato != "CA")
                    .Select(prerisorse => new
                    {
                        prerisorsa = prerisorse,
                        risorsa = prerisorse.risorse,
                        prenotazione = prerisorse.prenotazionidettaglio.prenotazioni,
                        camera = prerisorse.prenotazionidettaglio.prenotazionirisorse.FirstOrDefault(x => x.risorse.tipologierisorse.Tipo == "C" && (x.DataInizio == null || x.DataInizio == prerisorse.prenotazionidettaglio.DataArrivo)).risorse.Codice
                    });
                // The query runs during this loop while the context is still open, and each row is
                // copied into a new ElencoRisorse, so the returned items hold plain values rather
                // than entities.
                foreach (var p in query)
                {
                    ElencoRisorse risorsa = new ElencoRisorse();
                    risorsa.DescrizionePrenotazione = p.prenotazione.Descrizione;
                    risorsa.IdRisorsa = p.prerisorsa.IdRisorsa;
                    risorsa.DescrizioneRisorsa = p.risorsa.Descrizione;
                    risorsa.Quantita = p.prerisorsa.QuantitaRisorsa;
                    risorsa.Camera = p.camera;
                    prenotazioni.Add(risorsa);
                }

            }
            return prenotazioni;
        }
        #endregion

        /// <summary>
        /// A row whose Id equals id must exist, because the result of FirstOrDefault is used
        /// without a null check before saving.
        /// </summary>
        internal void MappaFacileCheckin(int id, int facileId)
        {
            using (var conn = new LibreriaDBContext())
            {
                var prenotazionirisorse = conn.prenotazionirisorse.FirstOrDefault(x => x.Id==id);
                prenotazionirisorse.facileid = facileId;
                GestioneDB.Salvadati(conn);
            }
        }

        /// <summary>
        /// The argument is matched against the row's Id, not IdRisorsa; null comes back when no row
        /// has that Id.
        /// </summary>
        public int? GetIdFacileCheckin(int idrisorsa)
        {
            using (var conn = new LibreriaDBContext())
            {
                var prerisorsa = conn.prenotazionirisorse.FirstOrDefault(x => x.Id==idrisorsa);
                if (prerisorsa!=null)
                    return prerisorsa.facileid;
                else
                    return null;
            }
        }

        /// <summary>
        /// The match is copied into a new object so the caller gets data that outlives the disposed
        /// context; if several rows match structure and kind, the first one returned is used, and
        /// null means none matched.
        /// </summary>
        internal StrutturericettiveInterfacciamenti GetInterfacciamento(int id, string tipo)
        {
            StrutturericettiveInterfacciamenti interfacciamento = null;
            using (var conn = new LibreriaDBContext())
            {
                var infointerf = conn.strutturericettiveinterfacciamenti.Where(strutturericettiveinterfacciamenti =>
                                    strutturericettiveinterfacciamenti.IdStruttura == id &&
                                    strutturericettiveinterfacciamenti.Tipo == tipo).FirstOrDefault();

                if (infointerf != null)
                {
                    interfacciamento = new StrutturericettiveInterfacciamenti();
                    GestioneDB.CopiaProprieta(infointerf, interfacciamento);
                }
            }
            return interfacciamento;
        }

        /// <summary>
        /// Rooms are kept when DataFine is empty or not later than the current time, then sorted by
        /// code, and every entry starts with Selezionata false.
        /// </summary>
        public ObservableCollection<ElencoPassportScan> caricatuttecamere(int idstruttura)
        {
            using (var conn = new LibreriaDBContext())
            {
                return new ObservableCollection<ElencoPassportScan>((from risorse in conn.risorse
                                                                     join tipologierisorse in conn.tipologierisorse
                                                                     on risorse.IdTipologieRisorse equals tipologierisorse.Id
                                                                     where tipologierisorse.Tipo == "C" && (risorse.DataFine == null || risorse.DataFine <= DateTime.Now)
                                                                     select new ElencoPassportScan()
                                                                     {
                                                                         Selezionata = false,
                                                                         Descrizione = risorse.Codice
                                                                     }).OrderBy(x=>x.Descrizione));
            }
        }
    }
}
