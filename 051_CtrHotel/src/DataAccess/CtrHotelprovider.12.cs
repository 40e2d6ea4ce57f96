/*
 * Reads and writes per-day portal prices and derives price figures for one reference.
 * AggiornaPrezziPortali inserts or updates a single daily price row. ModificaPrezziPortali logs a
 * history row, then writes one price onto every selected weekday in a date range.
 * CaricaValorizzazione multiplies the prices stored for each room type by the day counts of the
 * given periods, and ContaArrangiamenti reports the arrangement code when exactly one is in use.
 * Each method opens and disposes its own LibreriaDBContext, so nothing is shared between calls.
 */
using CtrHotel.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using LibreriaHotel.Model;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Transactions;
using System.Windows.Forms;

namespace CtrHotel.DataAccess
{
    public partial class CtrHotelProvider
    {
        #region "MODIFICA PREZZI PORTALI"
        /// <summary>
        /// An Id of 0 marks a row not yet stored. Such a row is inserted only when its Valore is
        /// non-zero, so a zero price never creates a row, while an existing row can still be set to
        /// zero. After an insert the generated Id is copied back into item, so calling again with
        /// the same object updates that row rather than adding a second one.
        /// </summary>
        internal void AggiornaPrezziPortali(Ctrhotelprezzidata item)
        {
            using (LibreriaDBContext db = new())
            {

                if (item.Id == 0)
                {
                    if (item.Valore != 0)
                    {
                        ctrhotelprezzidata record = new();
                        GestioneDB.CopiaProprieta(item, record);
                        db.ctrhotelprezzidata.Add(record);
                        db.SaveChanges();
                        item.Id = record.Id;
                    }
                }
                else
                {
                    // First throws when no row has this Id, so the caller must pass an Id that was
                    // read from the table.
                    var g = db.ctrhotelprezzidata.First(x => x.Id == item.Id);
                    // SaveChanges runs only when the value actually differs, so an unchanged price
                    // causes no database write.
                    if (g.Valore != item.Valore)
                    {
                        g.Valore = item.Valore;
                        db.SaveChanges();
                    }
                }

            }
        }

        /// <summary>
        /// Utente and DataOraInvio are set on the caller's object before the copy, so the caller's
        /// object ends up carrying the same user and timestamp as the stored history row.
        /// </summary>
        internal void ModificaPrezziPortali(Ctrhotelstoricoprezzi storicoCorrente)
        {

            using (LibreriaDBContext db = new())
            {

                var recordstorico = new ctrhotelstoricoprezzi();
                storicoCorrente.Utente = InfoGlobali.CodiceUtente;
                storicoCorrente.DataOraInvio = DateTime.Now;
                GestioneDB.CopiaProprieta(storicoCorrente, recordstorico);
                db.ctrhotelstoricoprezzi.Add(recordstorico);
                // The history row is saved on bridator own, before any daily price is written.
                db.SaveChanges();

                //SALVATAGGIO PREZZI GIORNALIERI
                for (DateTime giorno = storicoCorrente.DataIniziale; giorno <= storicoCorrente.DataFinale; giorno = giorno.AddDays(1))
                {
                    // The switch maps the current date to its weekday flag. A null flag counts as
                    // an active day, so the price is written unless the flag is explicitly false.
                    // For example, a Friday-to-Monday range with swSA false writes Friday, Sunday
                    // and Monday.
                    bool? giornoattivo = null;
                    switch (giorno.DayOfWeek)
                    {
                        case DayOfWeek.Sunday:
                            giornoattivo = storicoCorrente.swDO;
                            break;
                        case DayOfWeek.Monday:
                            giornoattivo = storicoCorrente.swLU;
                            break;
                        case DayOfWeek.Tuesday:
                            giornoattivo = storicoCorrente.swMA;
                            break;
                        case DayOfWeek.Wednesday:
                            giornoattivo = storicoCorrente.swME;
                            break;
                        case DayOfWeek.Thursday:
                            giornoattivo = storicoCorrente.swGI;
                            break;
                        case DayOfWeek.Friday:
                            giornoattivo = storicoCorrente.swVE;
                            break;
                        case DayOfWeek.Saturday:
                            giornoattivo = storicoCorrente.swSA;
                            break;
                    }
                    if (giornoattivo == null || giornoattivo == true)
                    {
                        // A daily price is identified by these five fields together: date, hotel,
                        // resource type, arrangement and bed count. A match is updated in place;
                        // otherwise a new row is built with the same key.
                        var prezzogiorno = db.ctrhotelprezzidata.FirstOrDefault(x => x.Data == giorno
                                                                                  && x.IdCtrhotel == storicoCorrente.IdCtrhotel
                                                                                  && x.IdTipologieRisorse == storicoCorrente.IdTipologieRisorse
                                                                                  && x.IdArrangiamento == storicoCorrente.IdArrangiamento
                                                                                  && x.NumeroLetti == storicoCorrente.NumeroLetti);
                        if (prezzogiorno == null)
                        {
                            prezzogiorno = new ctrhotelprezzidata();
                            prezzogiorno.IdCtrhotel = storicoCorrente.IdCtrhotel;
                            prezzogiorno.IdTipologieRisorse = storicoCorrente.IdTipologieRisorse;
                            prezzogiorno.IdArrangiamento = storicoCorrente.IdArrangiamento;
                            prezzogiorno.NumeroLetti = storicoCorrente.NumeroLetti;
                            prezzogiorno.Data = giorno;
                            db.ctrhotelprezzidata.Add(prezzogiorno);
                        }
                        if (prezzogiorno.Valore != storicoCorrente.Valore)
                        {
                            prezzogiorno.Valore = storicoCorrente.Valore;
                            // Changes are saved day by day inside the loop rather than once at the
                            // end.
                            db.SaveChanges();
                        }
                    }
                }
            }
        }
        #endregion

        #region "VALORIZZAZIONE"
        /// <summary>
        /// For every room type in the seasons of idriferimento, the query takes the first price
        /// whose article code matches arrangement, ignoring case. It then adds one row for each
        /// verification period of that same type.
        /// </summary>
        internal ObservableCollection<Valorizzazione> CaricaValorizzazione(int idriferimento, string arrangiamento, ObservableCollection<Ctrhotelverificaperiodi> listaCtrHotelVerificaPeriodi)
        {
            var result = new ObservableCollection<Valorizzazione>();

            using (LibreriaDBContext db = new())
            {
                var itemscomposizioni = from Ttip in db.ctrhoteltipologie
                                        where Ttip.ctrhotelstagioni.IdCtrHotelRiferimenti == idriferimento
                                        select new
                                        {
                                            stagione = Ttip.ctrhotelstagioni,
                                            tipologia = Ttip.tipologierisorse,
                                            prezzi = Ttip.ctrhotelprezzi.FirstOrDefault(x => x.articoli.Codice.ToLower() == arrangiamento.ToLower())
                                        };
                foreach (var item in itemscomposizioni)
                {
                    // Room types with no price for this arrangement add no rows at all.
                    if (item.prezzi != null)

                        foreach (var periodo in listaCtrHotelVerificaPeriodi.Where(z => item.tipologia.Id == z.tipologia.Id))
                        {
                            var val = new Valorizzazione();
                            val.CodiceTipologia = item.tipologia.Codice;
                            val.DescrizioneTipologia = item.tipologia.Descrizione;
                            // Periodo is read as two 10-character dates: the start at positions
                            // 0–9 and the end at positions 11–20. Convert.ToDateTime parses them
                            // using the current culture.
                            val.DataInizio = Convert.ToDateTime(periodo.Periodo.Substring(0, 10));
                            val.DataFine = Convert.ToDateTime(periodo.Periodo.Substring(11, 10));
                            // Prezzo2, when present, takes precedence over Prezzo1.
                            if (item.prezzi.Prezzo2 != null)
                                val.Prezzo = (decimal)item.prezzi.Prezzo2;
                            else
                                val.Prezzo = (decimal)item.prezzi.Prezzo1;
                            // The day count includes both ends. For example, 01 to 03 of a month
                            // gives 2 + 1 = 3 days, so a price of 50 yields an Importo of 150.
                            val.Giorni = val.DataFine.Subtract(val.DataInizio).Days + 1;
                            val.Importo = val.Prezzo * val.Giorni;
                            result.Add(val);
                        }

                }
            }
            // The result is sorted by start date and then by type code, whatever order the query
            // returned.
            ObservableCollection<Valorizzazione> result2 = new(result.OrderBy(o => o.DataInizio).ThenBy(o => o.CodiceTipologia));
            return result2;
        }


        #endregion

        #region "CONTA ARRANGIAMENTI"
        /// <summary>
        /// Returns the arrangement code only when the prices under idriferimento use exactly one
        /// distinct code. With no prices, or with several codes, the result is an empty string.
        /// </summary>
        internal string ContaArrangiamenti(int idriferimento)
        {
            string result = string.Empty;
            using (LibreriaDBContext db = new())
            {
                var itemsprezzi = from Tprz in db.ctrhotelprezzi
                                  where Tprz.ctrhoteltipologie.ctrhotelstagioni.IdCtrHotelRiferimenti == idriferimento
                                  select new
                                  {
                                      arrangiamento = Tprz.articoli
                                  };
                // ToList loads the rows first, so the grouping by Codice runs in memory.
                var listaarrangiamenti = (from p in itemsprezzi.ToList()
                                          group p by p.arrangiamento.Codice into g
                                          select new
                                          {
                                              arrangiamento = g.Key
                                          }).ToList();
                if (listaarrangiamenti.Count() == 1)
                    result = listaarrangiamenti.First().arrangiamento;
            }
            return result;

        }
        #endregion


    }
}
