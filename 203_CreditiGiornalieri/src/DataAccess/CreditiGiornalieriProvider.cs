/*
 * Reads from LibreriaDBContext for the daily charges print. CaricaStrutture supplies the
 * structures to pick from. PrendiDestinatari takes the chosen structure, date and arrivals-only
 * flag from the view model and builds one recipient per guest present on that date. Each recipient
 * gets that day's room, charges and totals. Every read opens and disposes its own context, and the
 * results are detached model copies.
 */
using CreditiGiornalieri.VVModel;
using Libreria;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.ObjectModel;
using System.Linq;

namespace CreditiGiornalieri.DataAccess
{
    /// <summary>
    /// Reads the structures and the guests in house on a day, with that day's charges.
    /// </summary>
    public class CreditiGiornalieriProvider
    {
        /// <summary>
        /// Every structure row is copied by property name into a new model object, in the order the
        /// database returns them.
        /// </summary>
        internal ObservableCollection<Model.Strutturericettive> CaricaStrutture()
        {
            ObservableCollection<Model.Strutturericettive> listastrutture = new ObservableCollection<Model.Strutturericettive>();
            using (LibreriaDBContext DBR = new LibreriaDBContext())
            {
                foreach (var item in DBR.strutturericettive)
                {
                    Model.Strutturericettive itemstruttura = new Model.Strutturericettive();
                    GestioneDB.CopiaProprieta(item, itemstruttura);
                    listastrutture.Add(itemstruttura);
                }
            }
            return listastrutture;
        }

        /// <summary>
        /// The guests of the filter's structure whose stay covers DataFiltro (arrived on it only,
        /// with swSoloArrivi), each with the charges given on that day: board charges (service type
        /// "A") make the stay total and give the board code, the others the extras.
        /// </summary>
        internal ObservableCollection<Model.Destinatari> PrendiDestinatari(CreditiGiornalieriVVM vvm)
        {
            // Only the date part of the filter is used, so the time of day of DataFiltro does not
            // change the result.
            DateTime data = vvm.DataFiltro.Date;
            int idstruttura = vvm.StrutturaFiltro.Id;
            bool soloarrivi = vvm.swSoloArrivi;
            ObservableCollection<Model.Destinatari> lista = new ObservableCollection<Model.Destinatari>();
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // Both ends of the stay count. For example, with DataFiltro on the 10th, a stay
                // from the 8th to the 10th is included. With swSoloArrivi, that stay drops out,
                // and only stays arriving on the 10th remain.
                var query = from Tcom in ctx.prenotazionicomponenti
                            where Tcom.prenotazionidettaglio.prenotazioni.IdStrutturaRicettiva == idstruttura
                               && Tcom.prenotazionidettaglio.DataArrivo <= data && Tcom.prenotazionidettaglio.DataPartenza >= data
                               && (!soloarrivi || Tcom.prenotazionidettaglio.DataArrivo == data)
                            select new
                            {
                                componente = Tcom,
                                dettaglio = Tcom.prenotazionidettaglio,
                                prenotazione = Tcom.prenotazionidettaglio.prenotazioni,
                                nome = Tcom.anagrafica.RagionprineVane,
                                risorse = Tcom.prenotazionicomponentirisorse.Select(r => new { r.prenotazionirisorse.DataInizio, r.prenotazionirisorse.DataFine, r.prenotazionirisorse.risorse.Codice }),
                                addebiti = Tcom.addebiti.Where(a => a.DataErogazione == data).Select(a => new { addebito = a, servizio = a.articoli })
                            };
                // ToList runs the query and loads the related rooms and charges before the context
                // is disposed; AsNoTracking skips change tracking, since nothing is saved.
                foreach (var item in query.AsNoTracking().ToList())
                {
                    Model.Destinatari dest = new Model.Destinatari();
                    dest.Id = item.componente.Id;
                    dest.IdStruttura = idstruttura;
                    dest.NomeOspite = item.nome?.Trim();
                    dest.Descrizione = item.dettaglio.Descrizione;
                    dest.Progressivo = item.prenotazione.Progressivo;
                    dest.IdClifor = item.prenotazione.IdClifor;
                    dest.DataArrivo = item.dettaglio.DataArrivo;
                    dest.DataPartenza = item.dettaglio.DataPartenza;
                    dest.DataPrenotazione = item.prenotazione.DataPrenotazione;
                    dest.swTassaSoggiornoManuale = item.prenotazione.swTassaSoggiornoManuale;
                    dest.EsenzioneTassaSoggiorno = item.componente.EsenzioneTassaSoggiorno;
                    dest.TotaleTaxSogg = item.componente.TassaSoggiornoEffettuata;
                    // The room held on the day; without its own dates a room holds for the stay.
                    foreach (var ris in item.risorse)
                        if ((ris.DataInizio ?? dest.DataArrivo) <= data && (ris.DataFine ?? dest.DataPartenza) >= data)
                            dest.Camera = ris.Codice;
                    dest.ListaAddebiti = new ObservableCollection<LibreriaHotel.Model.Addebiti>();
                    foreach (var itemadd in item.addebiti)
                    {
                        Model.Addebiti add = new Model.Addebiti();
                        GestioneDB.CopiaProprieta(itemadd.addebito, add);
                        // Servizio is always created, so a charge without an article still has an
                        // empty service, which falls into extras below.
                        add.Servizio = new LibreriaHotel.Model.Servizi();
                        if (itemadd.servizio != null)
                            GestioneDB.CopiaProprieta(itemadd.servizio, add.Servizio);
                        // Each charge is tagged with the guest's room for the day.
                        add.Camera = dest.Camera;
                        dest.ListaAddebiti.Add(add);
                        if (add.Servizio.htlTipoServizio == "A")
                        {
                            // The board code comes from the first board charge met; later ones
                            // only add to the stay total.
                            if (string.IsNullOrEmpty(dest.Arrangiamento))
                                dest.Arrangiamento = add.Servizio.Codice;
                            // For example, board charges of 80 and 20 plus a bar charge of 5 give
                            // TotaleSoggiorno 100 and TotaleExtras 5.
                            dest.TotaleSoggiorno = FunzioniNumeriche.AggiungiValore(dest.TotaleSoggiorno, add.Totale);
                        }
                        else
                            dest.TotaleExtras = FunzioniNumeriche.AggiungiValore(dest.TotaleExtras, add.Totale);
                    }
                    lista.Add(dest);
                }
            }
            // The result is ordered by room, then by guest name; with the default string
            // comparison, guests without a room come first.
            return new ObservableCollection<Model.Destinatari>(lista.OrderBy(o => o.Camera).ThenBy(o => o.NomeOspite));
        }
    }
}
