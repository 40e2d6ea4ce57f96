/*
 * Reads lookup lists (facilities, departments, channels, goods groups, arrangements) and a
 * month-by-month revenue comparison from the Libreria database for the ConfrontoReparti screens.
 * Each method opens its own LibreriaDBContext, builds new model objects from the rows and returns
 * them in an ObservableCollection. CaricaDati is the core path: it totals charges into twelve
 * monthly rows across a five-year window, with optional sub-department and goods-group filters. It
 * then derives year-over-year percentages. It calls CaricaGruppimerce itself so it can walk
 * goods-group parents.
 */
using System;
using System.Linq;
using System.Collections.ObjectModel;
using System.Windows;
using ConfrontoReparti.Model;
using Libreria;


namespace ConfrontoReparti.DataAccess
{
    /// <summary>
    /// Holds no state between calls, so the methods can be called in any order; each one disposes
    /// its context before returning.
    /// </summary>
    public class ConfrontoRepartiProvider
    {
        public ConfrontoRepartiProvider()
        {
            
        }

        /// <summary>
        /// Returns every accommodation facility, unfiltered and in database order, each built as a
        /// new Strutturericettive through GestioneDB.CopiaProprieta.
        /// </summary>
        internal ObservableCollection<Strutturericettive> CaricaStrutture()
        {
            ObservableCollection<Strutturericettive> lista = new ObservableCollection<Strutturericettive>();

            using (Libreria.DataContext.LibreriaDBContext dbContext = new Libreria.DataContext.LibreriaDBContext())
            {
                // carica elenco strutture
                foreach (var struttura in dbContext.strutturericettive)
                {
                    Strutturericettive CurStruttura = new Strutturericettive();
                    GestioneDB.CopiaProprieta(struttura, CurStruttura);
                    lista.Add(CurStruttura);
                }
            }

            return lista;
        }

        /// <summary>
        /// Returns departments sorted by Descrizione, leaving out those with TipoProduzione 4 or 6.
        /// </summary>
        internal ObservableCollection<Reparti> CaricaReparti()
        {
            ObservableCollection<Reparti> lista = new ObservableCollection<Reparti>();

            using (Libreria.DataContext.LibreriaDBContext dbContext = new Libreria.DataContext.LibreriaDBContext())
            {
                // carica elenco reparti
                foreach (var reparto in dbContext.reparti.Where(x=>x.TipoProduzione != 4 && x.TipoProduzione != 6))
                {
                    Reparti CurReparto = new Reparti();
                    GestioneDB.CopiaProprieta(reparto, CurReparto);
                    lista.Add(CurReparto);
                }
            }

            // Sorting happens in memory after the context is disposed, on the already built model
            // objects.
            ObservableCollection<Reparti> lista2 = new ObservableCollection<Reparti>(lista.OrderBy(o => o.Descrizione));

            return lista2;
        }

        /// <summary>
        /// The result always has twelve rows, ordered by Mese. Valore1 holds the total for anno and
        /// Valore5 the total for anno-4. Percentuale1..4 compare each year with the one before it.
        /// </summary>
        internal ObservableCollection<StampaDettaglio> CaricaDati(int idstruttura, int anno, Reparti reparto, ObservableSottorepartiList listaSottoreparti, Gruppimerce gruppomerce)
        {
            // Loaded up front so the goods-group ancestor walk below needs no further database
            // queries.
            var listagruppimerce = CaricaGruppimerce();

            ObservableCollection<StampaDettaglio> lista = new ObservableCollection<StampaDettaglio>();

            // Preloading all twelve months means months with no charges still appear, with empty
            // values.
            for (int m = 1; m <= 12; m++)
                lista.Add(new StampaDettaglio { Mese = m, DescrizioneMese = InfoGlobali.DescrizioneMese(m) });


            using (Libreria.DataContext.LibreriaDBContext dbContext = new Libreria.DataContext.LibreriaDBContext())
            {
                // Selects charges for the facility within the years anno-4 through anno. It skips
                // bookings flagged swEscludiProduzione (null counts as not excluded) and
                // departments with TipoProduzione 6. A reparto.Id of 99990 makes the department
                // condition match every department.
                var listaaddebiti0 = (from Tadd in dbContext.addebiti 
                                     where (Tadd.IdReparto == reparto.Id || reparto.Id == 99990) 
                                               && Tadd.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.IdStrutturaRicettiva == idstruttura &&
                                                      Tadd.DataErogazione.Year <= anno && Tadd.DataErogazione.Year >= anno - 4 &&  
                                                      (Tadd.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.swEscludiProduzione == null || Tadd.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.swEscludiProduzione == false) && 
                                                      Tadd.reparti.TipoProduzione != 6
                                    select new { addebito = Tadd, canale = Tadd.gestionepuntiaddebito.canali, TipoProduzione = Tadd.reparti.TipoProduzione, articolo = Tadd.articoli});

                foreach(var item in listaaddebiti0)
                {
                    bool mostra = true;
                    // filtro sotto-reparti
                    if (listaSottoreparti.Where(x => x.IsSelected).Count() > 0)
                    {
                        // For TipoProduzione 1, the selected ids are compared with the charge's
                        // IdServizi. For other types they are compared with the channel of its
                        // charge point, and a charge with no channel is kept.
                        if(item.TipoProduzione == 1)
                        {
                            if (listaSottoreparti.Where(s => s.IsSelected).FirstOrDefault(x => x.Id == item.addebito.IdServizi) == null)
                                mostra = false;
                        }
                        else
                        {
                            if (item.canale != null && listaSottoreparti.Where(s => s.IsSelected).FirstOrDefault(x => x.Id == item.canale.Id) == null)
                                mostra = false;
                        }
                    }

                    // filtro gruppi-merce
                    if (gruppomerce.Id != 0)
                    {
                        // Once a specific group is chosen, a charge is shown only if bridator article's
                        // group or one of that group's ancestors matches. This overrides the
                        // sub-department filter result.
                        mostra = false;
                        // Starts from the article's own group and climbs IdParent links until a
                        // match is found or a root (null parent) is reached.
                        int? idgruppo = item.articolo.IdGruppoMerce;
                        while (idgruppo != null)
                        {
                            if (idgruppo == gruppomerce.Id)
                            {
                                mostra = true;
                                break;
                            }

                            // Expects every parent id to exist in listagruppimerce, because First
                            // throws when no element matches.
                            idgruppo = listagruppimerce.First(x => x.Id == idgruppo).IdParent;
                        }    
                    }

                    if (mostra)
                    {
                        // Rows are matched by month number, so charges from all five years for the
                        // same month accumulate into one row.
                        StampaDettaglio CurStampa = lista.FirstOrDefault(x => x.Mese == item.addebito.DataErogazione.Month);
                        if (CurStampa == null)
                        {
                            CurStampa = new StampaDettaglio();
                            CurStampa.Mese = item.addebito.DataErogazione.Month;
                            lista.Add(CurStampa);
                        }

                        // somma eroagzioni in base ad anno
                        string anni = String.Empty;
                        // The query limits years to anno-4..anno, so one of these branches
                        // matches. For example, a charge from two years before anno sets anni to
                        // "3" and adds into Valore3.
                        if (item.addebito.DataErogazione.Year == anno)
                        {
                            anni = "1";
                        }
                        else if (item.addebito.DataErogazione.Year == anno - 1)
                        {
                            anni = "2";
                        }
                        else if (item.addebito.DataErogazione.Year == anno - 2)
                        {
                            anni = "3";
                        }
                        else if (item.addebito.DataErogazione.Year == anno - 3)
                        {
                            anni = "4";
                        }
                        else if (item.addebito.DataErogazione.Year == anno - 4)
                        {
                            anni = "5";
                        }


                        var prop = "Valore" + anni;
                        // Reflection requires StampaDettaglio to expose properties Valore1 through
                        // Valore5 of type decimal?; a different name or type fails at runtime.
                        var val = (decimal?)CurStampa.GetType().GetProperty(prop).GetValue(CurStampa, null);

                        // The net line amount: Valore 10, Sconto 2, Quantita 3 gives (10 - 2) * 3
                        // = 24.
                        decimal d = (item.addebito.Valore - item.addebito.Sconto) * item.addebito.Quantita;

                        val = val.AggiungiValore(d);

                        CurStampa.GetType().GetProperty(prop).SetValue(CurStampa, val, null);
                    }
                }


                //Calcolo Percentuali
                foreach (var riga in lista)
                {
                    // Runs for years 1 to 4 only, because Valore5 (anno-4) has no earlier year in
                    // the window to compare against.
                    for (int aa = 1; aa < 5; aa++)
                    {
                        string prop = "Valore" + aa.ToString("0");
                        string propP = "Percentuale" + aa.ToString("0");

                        // The comparison value is the next index, which is the preceding year.
                        string propV = "Valore" + (aa + 1).ToString("0");


                        // Null totals go through FunzioniNumeriche.ToDecimal before they are
                        // compared with zero below.
                        decimal valore = FunzioniNumeriche.ToDecimal((decimal?)riga.GetType().GetProperty(prop).GetValue(riga, null));
                        decimal valorePrec = FunzioniNumeriche.ToDecimal((decimal?)riga.GetType().GetProperty(propV).GetValue(riga, null));

                        decimal perc = 0;

                        // Zero on either side avoids division: both zero gives 0, only the
                        // previous year zero gives 100, and only the current year zero gives -100.
                        // Otherwise, for example, 150 against 120 gives 150*100/120 - 100 = 25.
                        if (valore == 0 && valorePrec == 0)
                            perc = 0;
                        else
                            if (valore != 0 && valorePrec == 0)
                            perc = 100;
                        else
                            if (valorePrec != 0 && valore == 0)
                            perc = -100;
                        else
                            perc = FunzioniNumeriche.Arrotonda(((valore * 100 / valorePrec) - 100), 2);

                        // Requires StampaDettaglio to have Percentuale1..4 properties that accept
                        // a decimal.
                        riga.GetType().GetProperty(propP).SetValue(riga, perc, null);
                    }
                }
                // The sort keeps months 1 to 12 in order for display.
                return new ObservableCollection<StampaDettaglio>(lista.OrderBy(o => o.Mese));
            }
        }

        /// <summary>
        /// Returns only channels whose Tipo is "R", copying just Id and Descrizione.
        /// </summary>
        internal ObservableCollection<Canali> CaricaCanali()
        {
            ObservableCollection<Canali> lista = new ObservableCollection<Canali>();

            using (Libreria.DataContext.LibreriaDBContext dbContext = new Libreria.DataContext.LibreriaDBContext())
            {
                // carica elenco canali
                foreach (var canale in dbContext.canali.Where(x => x.Tipo == "R"))
                {
                    Canali CurCanale = new Canali();
                    CurCanale.Id = canale.Id;
                    CurCanale.Descrizione = canale.Descrizione;
                    lista.Add(CurCanale);
                }
            }

            ObservableCollection<Canali> lista2 = (lista);

            return lista2;
        }

        /// <summary>
        /// Returns all goods groups sorted by Descrizione, with a "Tutte" entry first.
        /// </summary>
        internal ObservableCollection<Gruppimerce> CaricaGruppimerce()
        {
            ObservableCollection<Gruppimerce> lista = new ObservableCollection<Gruppimerce>();

            using (Libreria.DataContext.LibreriaDBContext dbContext = new Libreria.DataContext.LibreriaDBContext())
            {
                // carica elenco gruppimerce
                foreach (var gruppo in dbContext.gruppimerce)
                {
                    Gruppimerce CurGruppimerce = new Gruppimerce();
                    GestioneDB.CopiaProprieta(gruppo, CurGruppimerce);
                    lista.Add(CurGruppimerce);
                }
            }

            lista = new ObservableCollection<Gruppimerce>(lista.OrderBy(o => o.Descrizione));
            // The "Tutte" entry has Id 0, which CaricaDati reads as no goods-group filter. It is
            // inserted after sorting so it stays at index 0.
            lista.Insert(0, new Gruppimerce { Id = 0, Descrizione = "Tutte" });

            ObservableCollection<Gruppimerce> lista2 = (lista);

            return lista2;
        }

        /// <summary>
        /// Returns articles whose htlTipoServizio is "A" for the given idazienda, copying Id,
        /// Codice and Descrizione.
        /// </summary>
        internal ObservableCollection<Arrangiamenti> CaricaArrangiamenti(int idazienda)
        {
            ObservableCollection<Arrangiamenti> lista = new ObservableCollection<Arrangiamenti>();

            using (Libreria.DataContext.LibreriaDBContext dbContext = new Libreria.DataContext.LibreriaDBContext())
            {
                // carica elenco arrangiamenti
                foreach (var servizio in dbContext.articoli.Where(x => x.htlTipoServizio == "A" && x.IdAziende == idazienda))
                {
                    Arrangiamenti CurArrangiamento = new Arrangiamenti();
                    CurArrangiamento.Id = servizio.Id;
                    CurArrangiamento.Codice = servizio.Codice;
                    CurArrangiamento.Descrizione = servizio.Descrizione;
                    lista.Add(CurArrangiamento);
                }
            }

            ObservableCollection<Arrangiamenti> lista2 = (lista);

            return lista2;
        }
    }
}
