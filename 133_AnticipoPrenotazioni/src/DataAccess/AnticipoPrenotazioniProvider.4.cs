/*
 * Takes charges flagged with ScorporaQuote and, for each night they cover inside a reporting
 * window, subtracts the department quotas of their service from report rows. The four methods
 * share the same steps: they clamp the window to the stay and to the charge's own dates, find the
 * quota valid on each day, multiply it by the guest count, and subtract the total. Only the target
 * row differs: a row per day, a row per channel and subject, one that also matches a nation code,
 * or one per channel, subject and passed day. They read the service list kept by the provider, and
 * the daily one also reads the customer and channel lists.
 */
using Main;
using Libreria;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using AnticipoPrenotazioni.Model;
using System.Windows;
using Microsoft.EntityFrameworkCore;

namespace AnticipoPrenotazioni.DataAccess
{
    public partial class AnticipoPrenotazioniProvider
    {
        #region AnalisiScorporoQuote


        /// <summary>
        /// Rows are keyed by exact DateTime equality on Data, so callers should pass midnight dates
        /// or every time of day gets its own row.
        /// </summary>
        internal void ScorporoQuoteVenduto(DateTime datainizio, DateTime datafine, DateTime dataarrivo, DateTime datapartenza, ObservableCollection<Prenotazioni.Model.Prenotazioniaddebiti> listaaddebiti, ObservableCollection<StampaVenduto> lista, int numeroospiti, bool swap)
        {
            // Only charges whose own period overlaps the window are taken; a null DataFine counts
            // as open-ended.
            foreach (var itempa in listaaddebiti.Where(x => x.ScorporaQuote == true && x.DataInizio <= datafine && (x.DataFine == null || x.DataFine >= datainizio)))
            {
                // The first day is the later of the window start and the arrival.
                DateTime giornostart = datainizio;
                if (giornostart < dataarrivo) giornostart = dataarrivo;

                // The last processed day is the night before departure, so the departure day
                // itself is never charged.
                DateTime giornoend = datafine;
                //per analisi globale elaboro anche se la prenotazione è ancora in corso
                if (giornoend >= datapartenza) giornoend = datapartenza.AddDays(-1);

                // This is compared with datafine rather than giornoend, so a charge starting after
                // the clamped end leaves giornostart past giornoend and the loop does not run.
                // Example: window 1–31 March, arrival 10, departure 15, charge from 12 gives days
                // 12, 13 and 14.
                if (itempa.DataInizio > giornostart && itempa.DataInizio < datafine) giornostart = itempa.DataInizio;
                //solo se stiamo elaborando periodi intermedi di prestazioni di tipo mensile
                if (itempa.DataFine is not null && itempa.DataFine < giornoend && itempa.DataFine >= datainizio)
                    giornoend = (DateTime)itempa.DataFine;

                // Both ends are inclusive; if the clamping leaves giornostart after giornoend, no
                // day is processed for this charge.
                for (var giorno = giornostart; giorno <= giornoend; giorno = giorno.AddDays(1))
                {
                    DateTime giornorif = giorno;
                    // With swap set the row is dated one year later, so a previous-year day lands
                    // on the current-year row it is compared with. The quota lookup below still
                    // uses the unshifted day.
                    if (swap) giornorif = giornorif.AddYears(1);


                    // This lookup runs for every day, so a row is created only the first time a
                    // date is seen and reused for later charges on that date.
                    StampaVenduto voce = lista.FirstOrDefault(x => x.Data == giornorif);
                    if (voce == null)
                    {
                        voce = new StampaVenduto()
                        {
                            Data = giornorif,
                            QuantitaOggi = 0,
                        };
                        // The row is added before the service is checked, so a day whose service
                        // has no quotas still leaves a row with zero values.
                        lista.Add(voce);
                    }
                    // The service comes from the provider's listaservizi field; an unknown
                    // IdServizio makes the day contribute nothing.
                    Servizi servizio = listaservizi.FirstOrDefault(x => x.Id == itempa.IdServizio);
                    if (servizio is not null && servizio.ListaQuote.Count() != 0)
                    {
                        // The quota in force is the one with the latest DataValidita on or before
                        // the day, comparing dates only. Days before the first validity date have
                        // no quota and are skipped.
                        Serviziquote quotacorrente = servizio.ListaQuote.Where(x => x.DataValidita.Date <= giorno.Date).OrderByDescending(x => x.DataValidita).FirstOrDefault();
                        if (quotacorrente is not null)
                        {
                            // Slots 1 to 4 hold each department's quota for all guests and slot 0
                            // their sum. Example: quotas 10, 5, 0 and 0 with two guests give 20,
                            // 10, 0, 0 and a total of 30 per night.
                            decimal[] addebitoscorporato = new decimal[5];
                            addebitoscorporato[1] = quotacorrente.QuotaReparto01.ToDecimal() * numeroospiti;
                            addebitoscorporato[2] = quotacorrente.QuotaReparto02.ToDecimal() * numeroospiti;
                            addebitoscorporato[3] = quotacorrente.QuotaReparto03.ToDecimal() * numeroospiti;
                            addebitoscorporato[4] = quotacorrente.QuotaReparto04.ToDecimal() * numeroospiti;
                            addebitoscorporato[0] = addebitoscorporato[1] + addebitoscorporato[2] + addebitoscorporato[3] + addebitoscorporato[4];
                            // Only the total is applied; the per-department slots are not stored
                            // anywhere after this method.
                            if (addebitoscorporato[0] != 0)
                            {
                                // Current-year figures reduce ValoreAC and previous-year figures,
                                // marked by swap, reduce ValoreAP, both through SottraiValore.
                                if (!swap) voce.ValoreAC = voce.ValoreAC.SottraiValore(addebitoscorporato[0]);
                                else voce.ValoreAP = voce.ValoreAP.SottraiValore(addebitoscorporato[0]);
                            }
                        }
                    }
                }
            }
        }
        /// <summary>
        /// Subtracts the nightly quotas from the single row for the given channel and subject. The
        /// row is not keyed by day, so the subtraction is repeated once per night of the clamped
        /// period.
        /// </summary>
        internal void ScorporoQuoteAnalisi(DateTime datainizio, DateTime datafine, DateTime dataarrivo, DateTime datapartenza, ObservableCollection<Prenotazioni.Model.Prenotazioniaddebiti> listaaddebiti, ObservableCollection<StampaAnalisi> lista, int numeroospiti, bool swap, int idcanale, int idsoggetto)
        {
            // Uses the same overlap filter on the charge period as the per-day version.
            foreach (var itempa in listaaddebiti.Where(x => x.ScorporaQuote == true && x.DataInizio <= datafine && (x.DataFine == null || x.DataFine >= datainizio)))
            {
                // The start is the later of the window start and the arrival.
                DateTime giornostart = datainizio;
                if (giornostart < dataarrivo) giornostart = dataarrivo;

                // The end is capped at the last night before departure.
                DateTime giornoend = datafine;
                //per analisi globale elaboro anche se la prenotazione è ancora in corso
                if (giornoend >= datapartenza) giornoend = datapartenza.AddDays(-1);

                // A charge beginning inside the window moves the start forward to its own first
                // day.
                if (itempa.DataInizio > giornostart && itempa.DataInizio < datafine) giornostart = itempa.DataInizio;
                //solo se stiamo elaborando periodi intermedi di prestazioni di tipo mensile
                if (itempa.DataFine is not null && itempa.DataFine < giornoend && itempa.DataFine >= datainizio)
                    giornoend = (DateTime)itempa.DataFine;

                // Every night in range subtracts from the same row. Three nights at 30 remove 90
                // from it.
                for (var giorno = giornostart; giorno <= giornoend; giorno = giorno.AddDays(1))
                {
                    // The match uses only channel and subject, and the row gets no date.
                    StampaAnalisi voce = lista.FirstOrDefault(x => x.IdCanale == idcanale && x.IdSoggetto == idsoggetto );
                    if (voce == null)
                    {
                        voce = new StampaAnalisi()
                        {
                            IdCanale = idcanale,
                            IdSoggetto = idsoggetto,
                        };
                        // The row is created even when no quota ends up being subtracted.
                        lista.Add(voce);
                    }
                    // Missing services or services with an empty quota list give no reduction for
                    // the day.
                    Servizi servizio = listaservizi.FirstOrDefault(x => x.Id == itempa.IdServizio);
                    if (servizio is not null && servizio.ListaQuote.Count() != 0)
                    {
                        // Picks the quota valid on this night, the latest validity date not after
                        // it.
                        Serviziquote quotacorrente = servizio.ListaQuote.Where(x => x.DataValidita.Date <= giorno.Date).OrderByDescending(x => x.DataValidita).FirstOrDefault();
                        if (quotacorrente is not null)
                        {
                            decimal[] addebitoscorporato = new decimal[5];
                            addebitoscorporato[1] = quotacorrente.QuotaReparto01.ToDecimal() * numeroospiti;
                            addebitoscorporato[2] = quotacorrente.QuotaReparto02.ToDecimal() * numeroospiti;
                            addebitoscorporato[3] = quotacorrente.QuotaReparto03.ToDecimal() * numeroospiti;
                            addebitoscorporato[4] = quotacorrente.QuotaReparto04.ToDecimal() * numeroospiti;
                            // Slot 0 is the sum of the four department amounts already multiplied
                            // by numeroospiti.
                            addebitoscorporato[0] = addebitoscorporato[1] + addebitoscorporato[2] + addebitoscorporato[3] + addebitoscorporato[4];
                            if (addebitoscorporato[0] != 0)
                            {
                                // The plain subtraction on ProdottoAC or ProdottoAP accumulates
                                // across nights and across charges for the same row.
                                if (!swap) voce.ProdottoAC = voce.ProdottoAC - addebitoscorporato[0];
                                else voce.ProdottoAP = voce.ProdottoAP - addebitoscorporato[0];
                            }
                        }
                    }
                }
            }
        }
        /// <summary>
        /// Works like the channel and subject version but splits rows further by nation code, so
        /// the same stay can reduce different rows for different nationalities.
        /// </summary>
        internal void ScorporoQuoteAnalisiNazioni(DateTime datainizio, DateTime datafine, DateTime dataarrivo, DateTime datapartenza, ObservableCollection<Prenotazioni.Model.Prenotazioniaddebiti> listaaddebiti, ObservableCollection<StampaAnalisi> lista, int numeroospiti, bool swap, int idcanale, int idsoggetto, string codicenazione)
        {
            // Uses the same overlap filter as the other methods.
            foreach (var itempa in listaaddebiti.Where(x => x.ScorporaQuote == true && x.DataInizio <= datafine && (x.DataFine == null || x.DataFine >= datainizio)))
            {
                // The start is clamped to the arrival and the end to the night before departure.
                DateTime giornostart = datainizio;
                if (giornostart < dataarrivo) giornostart = dataarrivo;
                DateTime giornoend = datafine;
                //per analisi globale elaboro anche se la prenotazione è ancora in corso
                if (giornoend >= datapartenza) giornoend = datapartenza.AddDays(-1);

                // The charge's own start and end narrow the range the same way as in the other
                // methods.
                if (itempa.DataInizio > giornostart && itempa.DataInizio < datafine) giornostart = itempa.DataInizio;
                //solo se stiamo elaborando periodi intermedi di prestazioni di tipo mensile
                if (itempa.DataFine is not null && itempa.DataFine < giornoend && itempa.DataFine >= datainizio)
                    giornoend = (DateTime)itempa.DataFine;

                for (var giorno = giornostart; giorno <= giornoend; giorno = giorno.AddDays(1))
                {
                    // Nation codes are compared with string equality, so a null code matches only
                    // rows whose code is also null.
                    StampaAnalisi voce = lista.FirstOrDefault(x => x.IdCanale == idcanale && x.IdSoggetto == idsoggetto && x.CodiceNazione == codicenazione);
                    if (voce == null)
                    {
                        voce = new StampaAnalisi()
                        {
                            IdCanale = idcanale,
                            IdSoggetto = idsoggetto,
                            CodiceNazione = codicenazione,
                        };
                        // A new row carries only the three key values; the amounts start from
                        // their defaults.
                        lista.Add(voce);
                    }
                    // Quota lookup and the sum are the same as in the other methods.
                    Servizi servizio = listaservizi.FirstOrDefault(x => x.Id == itempa.IdServizio);
                    if (servizio is not null && servizio.ListaQuote.Count() != 0)
                    {
                        Serviziquote quotacorrente = servizio.ListaQuote.Where(x => x.DataValidita.Date <= giorno.Date).OrderByDescending(x => x.DataValidita).FirstOrDefault();
                        if (quotacorrente is not null)
                        {
                            decimal[] addebitoscorporato = new decimal[5];
                            addebitoscorporato[1] = quotacorrente.QuotaReparto01.ToDecimal() * numeroospiti;
                            addebitoscorporato[2] = quotacorrente.QuotaReparto02.ToDecimal() * numeroospiti;
                            addebitoscorporato[3] = quotacorrente.QuotaReparto03.ToDecimal() * numeroospiti;
                            addebitoscorporato[4] = quotacorrente.QuotaReparto04.ToDecimal() * numeroospiti;
                            addebitoscorporato[0] = addebitoscorporato[1] + addebitoscorporato[2] + addebitoscorporato[3] + addebitoscorporato[4];
                            if (addebitoscorporato[0] != 0)
                            {
                                // With swap set, previous-year product is reduced instead of
                                // current-year product.
                                if (!swap) voce.ProdottoAC = voce.ProdottoAC - addebitoscorporato[0];
                                else voce.ProdottoAP = voce.ProdottoAP - addebitoscorporato[0];
                            }
                        }
                    }
                }
            }
        }
        /// <summary>
        /// Every night of the charge is booked against the one row for giornopassato, not against
        /// the night itself. New rows get the subject code, subject description and channel
        /// description filled in.
        /// </summary>
        internal void ScorporoQuoteAnalisiGiornaliera(DateTime datainizio, DateTime datafine, DateTime dataarrivo, DateTime datapartenza, ObservableCollection<Prenotazioni.Model.Prenotazioniaddebiti> listaaddebiti, ObservableCollection<StampaAnalisi> lista, int numeroospiti, bool swap, int idcanale, int idsoggetto, DateTime giornopassato)
        {
            // Uses the same overlap filter as the other methods.
            foreach (var itempa in listaaddebiti.Where(x => x.ScorporaQuote == true && x.DataInizio <= datafine && (x.DataFine == null || x.DataFine >= datainizio)))
            {
                // The start and end are clamped to the stay and to the charge period as above.
                DateTime giornostart = datainizio;
                if (giornostart < dataarrivo) giornostart = dataarrivo;

                DateTime giornoend = datafine;
                //per analisi globale elaboro anche se la prenotazione è ancora in corso
                if (giornoend >= datapartenza) giornoend = datapartenza.AddDays(-1);

                if (itempa.DataInizio > giornostart && itempa.DataInizio < datafine) giornostart = itempa.DataInizio;
                //solo se stiamo elaborando periodi intermedi di prestazioni di tipo mensile
                if (itempa.DataFine is not null && itempa.DataFine < giornoend && itempa.DataFine >= datainizio)
                    giornoend = (DateTime)itempa.DataFine;

                // Each night subtracts from the same giornopassato row, so that row holds the
                // whole stay's quotas for the window.
                for (var giorno = giornostart; giorno <= giornoend; giorno = giorno.AddDays(1))
                {
                    // The lookup adds exact equality on Data to channel and subject.
                    StampaAnalisi voce = lista.FirstOrDefault(x => x.IdCanale == idcanale && x.IdSoggetto == idsoggetto && x.Data == giornopassato );
                    if (voce == null)
                    {
                        voce = new StampaAnalisi()
                        {
                            IdCanale = idcanale,
                            IdSoggetto = idsoggetto,
                            Data = giornopassato,
                        };
                        // First throws if listaclifor has no entry with this id. An id of zero
                        // skips the lookup and leaves the fields unset.
                        if(idsoggetto!=0) voce.CodiceSoggetto = listaclifor.First(x => x.Id == idsoggetto).Codice;
                        if (idsoggetto != 0) voce.DescrizioneSoggetto = listaclifor.First(x => x.Id == idsoggetto).RagionprineVane;
                        // The channel description is read from listacanali only for a nonzero
                        // channel, and a missing id makes First throw.
                        if (idcanale != 0) voce.DescrizioneCanale = listacanali.First(x => x.Id == idcanale).Descrizione;
                        lista.Add(voce);
                    }
                    // After the row is set up, the service and the quota valid on the night are
                    // found as in the other methods.
                    Servizi servizio = listaservizi.FirstOrDefault(x => x.Id == itempa.IdServizio);
                    if (servizio is not null && servizio.ListaQuote.Count() != 0)
                    {
                        Serviziquote quotacorrente = servizio.ListaQuote.Where(x => x.DataValidita.Date <= giorno.Date).OrderByDescending(x => x.DataValidita).FirstOrDefault();
                        if (quotacorrente is not null)
                        {
                            // The guest count scales each department quota before they are summed
                            // into slot 0.
                            decimal[] addebitoscorporato = new decimal[5];
                            addebitoscorporato[1] = quotacorrente.QuotaReparto01.ToDecimal() * numeroospiti;
                            addebitoscorporato[2] = quotacorrente.QuotaReparto02.ToDecimal() * numeroospiti;
                            addebitoscorporato[3] = quotacorrente.QuotaReparto03.ToDecimal() * numeroospiti;
                            addebitoscorporato[4] = quotacorrente.QuotaReparto04.ToDecimal() * numeroospiti;
                            addebitoscorporato[0] = addebitoscorporato[1] + addebitoscorporato[2] + addebitoscorporato[3] + addebitoscorporato[4];
                            if (addebitoscorporato[0] != 0)
                            {
                                // Subtracts into ProdottoAC, or into ProdottoAP when swap is set.
                                if (!swap) voce.ProdottoAC = voce.ProdottoAC - addebitoscorporato[0];
                                else voce.ProdottoAP = voce.ProdottoAP - addebitoscorporato[0];
                            }
                        }
                    }
                }
            }
        }
        #endregion
    }
}
