/*
 * Reloads one booking from a fresh database context and turns it into the display model. The
 * booking row is read with its detail rows, each detail's charges joined to their articles, and
 * its deposits. The model itself comes from GetDatiPrenotazione. The state description, tariff,
 * arrangement code and deposit total are then filled in from the loaded data, but only when the
 * booking counts at least one room.
 */
using Libreria.DataContext;
using Dizionario = Libreria.GestioneTabelle.Tabelle;
using Libreria.Model;
using System;
using System.Linq;
using System.Collections.ObjectModel;
using Libreria.Prenotazioni;
using WsConnLib;
using Libreria;
using Newtonsoft.Json;
using WsConnLib.Classi;
using WsConnLib.Classi.ModelBooking;
using LibreriaStampe.Stampe;
using Libreria.Connessioni;
using Arrivi.Model;

namespace Arrivi.DataAccess
{
    public partial class ArriviProvider
    {
        /// <summary>
        /// Returns null when the booking does not exist or bridator status is CA, CC or EA, so callers
        /// must handle a null result.
        /// </summary>
        internal Arrivi.Model.Prenotazioni RileggiPrenotazione(int idprenotazione, DateTime DataArriviFiltro, ObservableCollection<Dizionario> ListaStatoFiltro)
        {
            // Stays null unless the query finds a booking that passes the state filters.
            Arrivi.Model.Prenotazioni trovato = null;
            using (var context = new LibreriaDBContext())
            {
                // A single projection gathers the booking, its details with their article-joined
                // charges, and its deposits, so later steps can work from the same result.
                var Temp = (from Tpren in context.prenotazioni
                            where Tpren.Id == idprenotazione
                            where Tpren.Stato != "CA"
                            where Tpren.Stato != "CC"
                            where Tpren.Stato != "EA"
                            select new
                            {
                                prenotazione = Tpren,
                                dettagli = (from Tdettaglio in Tpren.prenotazionidettaglio
                                            select new
                                            {
                                                dettaglio = Tdettaglio,
                                                addebiti = (from Taddebito in context.prenotazioniaddebiti
                                                            join Tarticoli in context.articoli
                                                            on Taddebito.IdServizio equals Tarticoli.Id
                                                            select new
                                                            {
                                                                addebito = Taddebito,
                                                                servizio = Tarticoli
                                                            }).Where(x => x.addebito.IdPrenotazioniDettaglio == Tdettaglio.Id).ToList()
                                            }).ToList(),
                                acconti = (from Tacconto in context.cassaacconti where Tacconto.IdPrenotazione == Tpren.Id select Tacconto).ToList()
                            }).FirstOrDefault();

                if (Temp != null)
                {
                    var Prenotazione = Temp.prenotazione;
                    // The returned model is used directly, so it must not be null for the
                    // following assignments.
                    trovato = GetDatiPrenotazione(Prenotazione.Id, DataArriviFiltro);

                    // The booking's state code must appear in ListaStatoFiltro, because First
                    // throws when there is no match.
                    trovato.DescrizioneStato = ListaStatoFiltro.First(x => x.Codice == Prenotazione.Stato).Descrizione;

                    // Bookings with zero rooms keep only the model data and the state description.
                    if (trovato.TotaleCamere != 0)
                    {
                        // The tariff is copied only when there is exactly one detail row and one
                        // of its charges is for a service of type "A". With two detail rows this
                        // block is skipped.
                        if (Temp.dettagli.Count() == 1 && Temp.dettagli.First().addebiti.FirstOrDefault(x => x.servizio.htlTipoServizio == "A") != null)
                        {
                            var addebito = Temp.dettagli.First().addebiti.First(x => x.servizio.htlTipoServizio == "A");
                            // A charge whose own Addebito flag is "A" leaves the tariff fields
                            // unchanged.
                            if (addebito.addebito.Addebito != "A")
                            {
                                trovato.Tariffa = addebito.addebito.Valore;
                                trovato.swTariffaPersona = addebito.servizio.htlswAddebitoPersona;
                            }
                        }

                        // Takes the code of the type "A" service on the first detail row with the
                        // earliest DataInizio. If there is none, the result is null.
                        var Arrangiamento = (from Tprenadd in context.prenotazioniaddebiti
                                             join Tarticoli in context.articoli
                                             on Tprenadd.IdServizio equals Tarticoli.Id
                                             where Tprenadd.IdPrenotazioniDettaglio == Temp.dettagli.FirstOrDefault().dettaglio.Id
                                             where Tarticoli.htlTipoServizio == "A"
                                             orderby Tprenadd.DataInizio
                                             select Tarticoli.Codice).FirstOrDefault();

                        trovato.Arrangiamento = Arrangiamento;

                        // Adds up all deposit amounts, for example 100 and 50 give 150. With no
                        // deposits the total is 0.
                        trovato.Acconto = Temp.acconti.Select(x => x.Importo).Sum();

                    }
                }
            }
            return trovato;
        }
    }
}
