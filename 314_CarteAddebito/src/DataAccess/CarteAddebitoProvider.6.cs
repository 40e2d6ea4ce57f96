/*
 * Builds a summary list of debit cards activated within an inclusive date range, filtered by type,
 * user type, status and optionally a single card code. A single query loads each card with its
 * booking data, recharges, charges, discharges and booked resources. Each row is then turned into
 * a Carteaddebito carrying totals, residual credit, holder, structure, room and time labels. The
 * list is finally sorted by card code and activation time.
 */
using CarteAddebito.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Main;
using System;
using System.Collections.ObjectModel;
using System.Linq;

namespace CarteAddebito.DataAccess
{
    public partial class CarteAddebitoProvider
    {
        internal ObservableCollection<Carteaddebito> CaricaCarteRendicontoSintetico(DateTime datainizio, DateTime datafine,string tipocarta,string statocarta,string cartafiltro,string tipoutilizzatore)
        {
            ObservableCollection<Carteaddebito> result = new ObservableCollection<Carteaddebito>();

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // A value of "T" for type, user type or status disables that filter, and a null or
                // empty cartafiltro matches every card code. Only the date part of the activation
                // is compared, so both range ends are inclusive.
                var listdati = (from Tcard in DNROC.carteaddebito
                                where Tcard.DataOraAttivazione.Date >= datainizio
                                && Tcard.DataOraAttivazione.Date <= datafine
                                && (tipocarta == "T" || Tcard.Tipo == tipocarta)
                                && (tipoutilizzatore == "T" || Tcard.TipoUtilizzatore == tipoutilizzatore)
                                && (statocarta == "T" || Tcard.Stato == statocarta)
                                && (string.IsNullOrEmpty(cartafiltro) || Tcard.Codice == cartafiltro)
                                select new 
                                {
                                    carta = Tcard,
                                    componente = Tcard.prenotazionicomponenti,
                                    anagrafica = Tcard.prenotazionicomponenti.anagrafica,
                                    prenotazione = Tcard.prenotazionicomponenti.prenotazionidettaglio.prenotazioni,
                                    dettaglio = Tcard.prenotazionicomponenti.prenotazionidettaglio,  
                                    ricariche = DNROC.cassa.Where(Tcassa=>Tcassa.IdCarta==Tcard.Id && Tcassa.TipoDocumento =="ID"),
                                    utilizziaddebito = DNROC.addebiti.Where(Tadd=>Tadd.IdCarteAddebito==Tcard.Id),
                                    scarichi = DNROC.cassadettaglio.Where(Tcassadettaglio => Tcassadettaglio.cassaacconti.cassa.IdCarta == Tcard.Id).Select(Tcassadettaglio => new { valore = Tcassadettaglio.Valore }),
                                    risorse = Tcard.prenotazionicomponenti.prenotazionicomponentirisorse.Select(Tpcr => new { prerisorsa = Tpcr.prenotazionirisorse, risorsa = Tpcr.prenotazionirisorse.risorse }),
                                }).ToList();

                foreach (var item in listdati)
                {
                    Carteaddebito n = new Carteaddebito();
                    GestioneDB.CopiaProprieta(item.carta, n);

                    // The holder is the registry name when one is linked, otherwise the booking
                    // description.
                    if (item.anagrafica != null)
                        n.Titolare = item.anagrafica.RagionprineVane;
                    else
                        n.Titolare = item.prenotazione.Descrizione;

                    // First throws if no entry in listastrutture has the booking's structure id.
                    n.Struttura = listastrutture.First(x => x.Id == item.prenotazione.IdStrutturaRicettiva).Descrizione;
                    n.IdStruttura = (int)item.prenotazione.IdStrutturaRicettiva;
                    // Tipo "P" maps to PREPAGATA, and any other value maps to ADDEBITO.
                    n.DescrizioneTipo = item.carta.Tipo=="P" ? "PREPAGATA" : "ADDEBITO";

                    if (item.ricariche != null)
                    {
                        foreach (var field in item.ricariche)
                        {
                            // Each recharge raises both the residual credit and the recharge total
                            // by the document total.
                            n.CreditoResiduo += field.TotaleDocumento.ToDecimal();
                            n.Ricariche += field.TotaleDocumento.ToDecimal();
                        }

                    }

                    if(item.utilizziaddebito != null)
                    {
                        foreach(var field in item.utilizziaddebito)
                        {
                            // Each charge line is (Valore - Sconto) * Quantita. For example, 10
                            // minus 2 times 3 gives 24, which is taken from the residual credit
                            // and added to usage.
                            var valoreriga = ((decimal)field.Valore - (decimal)field.Sconto) * (int)field.Quantita;
                            n.CreditoResiduo -= valoreriga;
                            n.Utilizzi += valoreriga;
                        }
                    }

                    if(item.scarichi!=null)
                    {
                        foreach(var scarico in item.scarichi)
                        {
                            n.Scarichi += scarico.valore.ToDecimal();
                            // Ricariche is already complete here, so the card becomes Scaricato
                            // once running discharges reach it. For example, recharges of 50 with
                            // discharges of 20 and 30 set it after the second one.
                            if (n.Scarichi >= n.Ricariche)
                                n.Scaricato = true;
                        }
                    }


                    int TotaleRisorse = item.risorse.Count();

                    if (TotaleRisorse != 0)
                    {
                        DateTime datarif = item.carta.DataOraAttivazione.Date;
                        

                        // The room is the first resource starting exactly on the activation date
                        // and ending on or after it. If none matches, Camera stays unset.
                        var risorsefiltrare = item.risorse.Where(x =>
                            (x.prerisorsa.DataInizio == datarif && x.prerisorsa.DataFine >= datarif)
                        ).FirstOrDefault();

                        if (risorsefiltrare != null)
                            n.Camera = risorsefiltrare.risorsa.Codice;
                        
                    }

                    if (!FunzioniNumeriche.IsNullOrZero(item.carta.OraInizio))
                        n.DescrizioneOraInizio = item.carta.OraInizio.ToString().Substring(0, 5);

                    if (!FunzioniNumeriche.IsNullOrZero(item.carta.OraFine))
                        n.DescrizioneOraFine = item.carta.OraFine.ToString().Substring(0, 5);


                    result.Add(n);
                }

            }
            // The sort happens after all rows are built, so result keeps query order and only
            // outresult is ordered.
            ObservableCollection<Carteaddebito> outresult = new ObservableCollection<Carteaddebito>(result.OrderBy(o => o.Codice).ThenBy(x => x.DataOraAttivazione));
            return outresult;
        }
    }
}
