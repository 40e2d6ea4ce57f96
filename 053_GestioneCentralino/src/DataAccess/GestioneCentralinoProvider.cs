/*
 * Data access for a telephone exchange. It reads and writes rooms, call and wake-up records,
 * extensions and exchange commands through LibreriaDBContext, and reads phone plans through
 * LibreriaFilesContext. Each method opens its own context and disposes it before returning, so the
 * class keeps no state and its methods can be called in any order. CalcolaCostoTelefonata prices
 * one call from the settings passed in as Obvitix and the selected plan's cost rows, and uses
 * valoredurata to charge duration across day types and time slots. Commands for the exchange
 * (wake-ups, enable/disable) are queued as new interfacciamenti rows next to the data they change.
 */
using Libreria.Model;
using Libreria;
using Libreria.DataContext;
using Main.Dati;
using RalraraGest.Main.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using GestioneCentralino;
using GestioneCentralino.Model;

using MainInterfacce;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Internal;
using LibreriaHotel.Model;
using LibreriaPaghe;
using System.Windows;
using Libreria.GestioneTabelle;
using System.ComponentModel.DataAnnotations;

namespace GestioneCentralino.DataAccess
{
    public class GestioneCentralinoProvider
    {
        
        public GestioneCentralinoProvider()
        {

        }
        internal ObservableCollection<Risorse> CaricaCamere()
        {
            ObservableCollection<Risorse> camere = new ObservableCollection<Risorse>();
            Risorse risorsa;

            using (LibreriaDBContext dbc = new LibreriaDBContext())
            {
               
                // Only resources whose tipologia Tipo is "C" are kept, and a null swObsoleto
                // counts as not obsolete. Only Id and Codice are copied into the returned objects.
                var risorse = from Trisorse in dbc.risorse
                              where Trisorse.tipologierisorse.Tipo == "C" && (Trisorse.swObsoleto == null || Trisorse.swObsoleto == false)
                              select Trisorse;
                foreach(var item in risorse)
                {
                    risorsa = new Risorse();
                    risorsa.Id = item.Id;
                    risorsa.Codice = item.Codice;
                    camere.Add(risorsa);
                }

            }


            // Sorting is on the Codice string, so codes order as text: "10" comes before "9".
            ObservableCollection<Risorse> risulta = new ObservableCollection<Risorse>(camere.OrderBy(x => x.Codice));


            return risulta;
            

        }
        internal ObservableCollection<Telefono> CaricaTelefonate(string tipo, int? internoiniziale, int? internofinale, DateTime? datainiziale, DateTime? datafinale, bool swsolocamere, bool swescludisenzadurata)
        {
            ObservableCollection<Telefono> telefonate = new ObservableCollection<Telefono>();

            using (LibreriaDBContext dbc = new LibreriaDBContext())
            {
                
                // Only the Tipo filter runs in the database. The list is materialized here, and
                // every later filter runs in memory on the previous result.
                ObservableCollection<telefono> lista = new ObservableCollection<telefono>(from Ttelefono in dbc.telefono 
                                                                                   where Ttelefono.Tipo == tipo 
                                                                                   select Ttelefono);
                // Each range bound is skipped when IsNullOrZero reports it empty, so a null bound
                // leaves that side of the range open.
                if (!(datainiziale.IsNullOrZero()))
                    lista = new ObservableCollection<telefono>(from Ttelefono in lista
                                                               where Ttelefono.DataOra.Date >= datainiziale
                                                               select Ttelefono);
                // Comparing DataOra.Date rather than DataOra makes the end date inclusive for the
                // whole day: with datafinale on the 10th at 00:00, a call at 15:00 on the 10th has
                // Date equal to the 10th and is kept.
                if (!(datafinale.IsNullOrZero()))
                    lista = new ObservableCollection<telefono>(from Ttelefono in lista
                                                               where Ttelefono.DataOra.Date <= datafinale
                                                               select Ttelefono);

                if (!(internoiniziale.IsNullOrZero()))
                    lista = new ObservableCollection<telefono>(from Ttelefono in lista
                                                               where Ttelefono.Interno >= internoiniziale
                                                               select Ttelefono);

                if (!(internofinale.IsNullOrZero()))
                    lista = new ObservableCollection<telefono>(from Ttelefono in lista
                                                               where Ttelefono.Interno <= internofinale
                                                               select Ttelefono);
                // Drops calls whose Durata is zero or null, which keeps only calls with a recorded
                // length.
                if (swescludisenzadurata)
                    lista = new ObservableCollection<telefono>(from Ttelefono in lista
                                                               where Ttelefono.Durata != new TimeSpan(0,0,0) && Ttelefono.Durata != null
                                                               select Ttelefono);
                foreach (var item in lista)
                {
                    bool swaggiungi = true;
                    

                    // This runs one interni query for each call. The call is kept only when its
                    // extension exists and is linked to a room through IdRisorsa.
                    if (swsolocamere)
                    {
                        var interno = dbc.interni.FirstOrDefault(x => x.Interno == item.Interno);
                        if (interno == null || (interno != null && interno.IdRisorsa == null))
                            swaggiungi = false;
                    }
                    if (swaggiungi)
                    {
                        var telefonata = new Telefono();
                        // CopiaProprieta copies the entity values onto the display object, and
                        // IdAddebito is then set explicitly on it.
                        item.CopiaProprieta(telefonata);
                        telefonata.IdAddebito = item.IdAddebito;
                        
                        telefonate.Add(telefonata);
                    }
                }
            }
                
       
                // Calls are returned in date/time order, and calls with the same timestamp are
                // ordered by extension.
                ObservableCollection<Telefono> risulta = new ObservableCollection<Telefono>(telefonate.OrderBy(x => x.DataOra).ThenBy(x => x.Interno));

            return risulta;
        }
        /// <summary>
        /// Picks the first available source for the cost. If both the unit value and quantita are
        /// set, the cost is units × unit value. Otherwise a non-zero importo is used as given.
        /// Otherwise the cost is computed from the phone plan, the number and the duration. The
        /// result is null when no source yields a value.
        /// </summary>
        public decimal? CalcolaCostoTelefonata(Obvitix obvitix, DateTime dataora, string numerotelefono, TimeSpan? durata, int? quantita, decimal? importo)
        {
            var valoreScatto = obvitix.TelefonoValoreScatto;
            var idpianotelefonico = obvitix.TelefonoIdPiano;
            var areaLocale = obvitix.TelefonoAreaLocale;
            var idpianolocale = obvitix.TelefonoIdPianoLocale;
            var moltiplicatore = obvitix.TelefonoMoltiplicatoreCosto;
            var arrotondamento = obvitix.TelefonoArrotondamentoAddebito;
            decimal? costotelefonata = null;
            LibreriaFilesContext DNROC;


            if (!valoreScatto.IsNullOrZero() && !quantita.IsNullOrZero())
            {
                // Example: a unit value of 0.10 and quantita 7 give 0.70, rounded to two decimals.
                costotelefonata = FunzioniNumeriche.Arrotonda(valoreScatto.Value * quantita.Value, 2);
                
            }
            else
            {
                if (!importo.IsNullOrZero())
                {
                    costotelefonata = importo;
                    
                }
                else
                {



                    // The plan-based path needs a configured plan, a non-zero duration and a
                    // number. If any is missing, costotelefonata stays null.
                    if (idpianotelefonico != null && !durata.IsNullOrZero() && !string.IsNullOrEmpty(numerotelefono))
                    {


                        DNROC = new LibreriaFilesContext();
                        try
                        {

                            // Loads the configured plan in one query, together with each of its
                            // cost rows, each row's prefixes and each row's time-slot rates. If no
                            // plan matches the Id, listaft is null and no cost is computed.
                            var listaft = (from Tpiantel in DNROC.pianitelefonici
                                           where Tpiantel.Id == idpianotelefonico
                                           select new
                                           {
                                               pianitelefonici = Tpiantel,
                                               pianitelefonicicosti = (from Tpiancosti in DNROC.pianitelefonicicosti
                                                                      where Tpiancosti.IdPianiTelefonici == Tpiantel.Id
                                                                      select new
                                                                      {
                                                                          pianitelefonicicosti = Tpiancosti,
                                                                          pianitelefoniciprefissi = (from z in DNROC.pianitelefoniciprefissi where z.IdPianiTelefoniciCosti == Tpiancosti.Id select z).ToList(),
                                                                          pianitelefonicicostiorari = (from z in DNROC.pianitelefonicicostiorari where z.IdPianiTelefoniciCosti == Tpiancosti.Id select z).ToList()
                                                                      }).ToList()
                                           }).FirstOrDefault();

                            if (listaft != null)
                            {
                                
                                pianitelefonicicosti pianoapplicato = null;
                                //verifico se è un interno locale
                                //azzero per le informazioni precedenti
                                if (!string.IsNullOrEmpty(areaLocale) && numerotelefono.Trim().Substring(0, areaLocale.Length) == areaLocale)
        
                                    listaft.pianitelefonicicosti.FirstOrDefault(x => x.pianitelefonicicosti.Id == idpianolocale).CopiaProprieta(pianoapplicato);







                                // se il piano non viene trovato cerco il prefisso
                                if (pianoapplicato == null)
                                {

                                    // Numbers that do not start with "00" get "0039" prepended, so
                                    // they can be compared with the full nation+area prefix
                                    // strings built below. For example, "0612345" becomes
                                    // "00390612345".
                                    string numero = numerotelefono;
                                    if (numero.Substring(0, 2) != "00")
                                        numero = "0039" + numero;
                                    // The prefix list covers every cost row of the configured
                                    // plan. A null nation or area part counts as an empty string
                                    // when the prefix text is built.
                                    var listaprefissi = from Tpref in DNROC.pianitelefoniciprefissi
                                                        where Tpref.pianitelefonicicosti.IdPianiTelefonici == idpianotelefonico
                                                        orderby Tpref.prefissitelefonici.PrefissoNazione, Tpref.prefissitelefonici.PrefissoArea
                                                        select new Prefissi()
                                                        {
                                                            PianoTelefonicoCosti = Tpref.pianitelefonicicosti,
                                                            Prefisso = (Tpref.prefissitelefonici.PrefissoNazione != null ? Tpref.prefissitelefonici.PrefissoNazione : string.Empty) + (Tpref.prefissitelefonici.PrefissoArea != null ? Tpref.prefissitelefonici.PrefissoArea : string.Empty)
                                                        };
                                   
                                    // Keeps every prefix that is a leading part of the number.
                                    var t = new ObservableCollection<Prefissi>(listaprefissi.Where(x => x.Prefisso == numero.Substring(0, x.Prefisso.Length)));

                                    // The last match in nation/area order wins. For example, if
                                    // "0039"+"06" and "0039"+"0612" both match "00390612345", the
                                    // entry with area "0612" sorts later and its cost row is
                                    // applied.
                                    var selezionato = t.LastOrDefault();
                                    if (selezionato != null)
                                        pianoapplicato = selezionato.PianoTelefonicoCosti;

                                    

                                }



                                if (pianoapplicato != null)
                                {
                                    // The duration is truncated to whole seconds, so 130.9 s
                                    // counts as 130.
                                    var duratasec = (int)durata.Value.TotalSeconds;
                                    // The plan with Id 3 is billed in units. The call is split
                                    // into blocks of DurataPrimaFascia seconds, and the count is
                                    // scaled by the first slot cost and then multiplied by the
                                    // unit value from the settings.
                                    if (idpianotelefonico == 3)
                                    {

                                        if (pianoapplicato.DurataPrimaFascia.IsNullOrZero())
                                            quantita = 1;
                                        else
                                        {

                                            // Integer division and then a round-up. With 130 s and
                                            // a block of 60: 130/60 = 2, and 2×60 ≠ 130, so
                                            // quantita becomes 3.
                                            quantita = duratasec / pianoapplicato.DurataPrimaFascia;
                                            if ((quantita * pianoapplicato.DurataPrimaFascia) != duratasec)
                                                quantita = quantita + 1;
                                        }


                                        
                                        // Only the first time-slot row is read, and its Costo1 is
                                        // truncated to int before it multiplies the block count.
                                        var pianotariffario = pianoapplicato.pianitelefonicicostiorari.FirstOrDefault(); // ci dovrebbe essere solo un riga

                                        if (pianotariffario != null)
                                            quantita = quantita * (int)pianotariffario.Costo1;

                                        costotelefonata = FunzioniNumeriche.Arrotonda((decimal)quantita * valoreScatto.Value, 2);
                                       
                                    }
                                    else
                                    {
                                        //arrotondamento della durata
                                        if (!pianoapplicato.ArrotondamentoDurata.IsNullOrZero())
                                        {
                                    
                                            // Example with ArrotondamentoDurata 60 and 130 s: "D"
                                            // gives 120, "E" gives 180, "R" rounds 2.17 to 2 and
                                            // gives 120. Any other code leaves the duration
                                            // unchanged.
                                            switch (pianoapplicato.TipoArrotondamentoDurata)
                                            {
                                                //durata al minuto inferiore
                                                case "D":
                                                    duratasec = (duratasec / pianoapplicato.ArrotondamentoDurata.Value) * pianoapplicato.ArrotondamentoDurata.Value;
                                                    break;
                                                //durata al minuto superiore
                                                case "E":
                                                    var duratasecprefixa = (duratasec / pianoapplicato.ArrotondamentoDurata.Value) * pianoapplicato.ArrotondamentoDurata.Value;
                                                    if (duratasecprefixa != duratasec)
                                                        duratasec = duratasecprefixa + pianoapplicato.ArrotondamentoDurata.Value;
                                                    break;
                                                //durata al minuto più vicino
                                                case "R":
                                                    duratasec = (int)FunzioniNumeriche.Arrotonda(((decimal)duratasec / pianoapplicato.ArrotondamentoDurata.Value), 0) * pianoapplicato.ArrotondamentoDurata.Value;

                                                    break;

                                            }
                                            // The minimum-duration check uses the rounded
                                            // duration. At this point costotelefonata is still
                                            // null, so a call shorter than the minimum returns
                                            // null.
                                            if (!pianoapplicato.DurataMinima.IsNullOrZero() && duratasec < pianoapplicato.DurataMinima)
                                                return costotelefonata;




                                            //applico valore di risposta se la durata è maggiore della durata

                                            if (!pianoapplicato.CostoRisposta.IsNullOrZero() && duratasec >= pianoapplicato.DurataRisposta.ToInt())
                                                costotelefonata = costotelefonata.AggiungiValore(pianoapplicato.CostoRisposta);



                                            var duratarestante = duratasec;
                                            var durataprimafascia = 0;




                                            // se è previsto solo il costo per prima fascia, calcolo la durata restante
                                            if (!pianoapplicato.DurataPrimaFascia.IsNullOrZero() && duratasec > (pianoapplicato.DurataPrimaFascia.Value * 60))
                                            {
                                                durataprimafascia = pianoapplicato.DurataPrimaFascia.Value * 60;
                                                duratarestante = duratasec - durataprimafascia;
                                            }


                                            // prima fascia
                                            costotelefonata = costotelefonata.AggiungiValore(valoredurata(pianoapplicato, dataora, 0, durataprimafascia));
                                            if (duratarestante != 0)
                                            {
                                                // in caso di telefonate di lunga durata, incremento al data e l'ora in maniera tale che sia coerente con il piano: esempio solo prima fascia, l'incremento è solo su prima fascia
                                                var dataoraincrementata = dataora.AddMinutes(pianoapplicato.DurataPrimaFascia.Value);
                                                costotelefonata = costotelefonata.AggiungiValore(valoredurata(pianoapplicato, dataoraincrementata, 1, duratarestante));
                                            }

                                            // arrotondamento del costo
                                            if (!pianoapplicato.ArrotondamentoCosto.IsNullOrZero())
                                            {
                                                // Example with ArrotondamentoCosto 0.05 and a cost
                                                // of 1.23: the quotient is 24.6. "D" gives 24×0.05 =
                                                // 1.20, "E" gives 1.20 + 0.05 = 1.25 because 1.20
                                                // differs from 1.23, and "R" gives 25×0.05 = 1.25.
                                                switch (pianoapplicato.TipoArrotondamentoCosto)
                                                {
                                                    //costo per difetto
                                                    case "D":
                                                        costotelefonata = (int)Math.Floor(costotelefonata.Value / pianoapplicato.ArrotondamentoCosto.Value) * pianoapplicato.ArrotondamentoCosto.Value;
                                                        break;
                                                    //costo per eccesso
                                                    case "E":
                                                        var costoprec = (int)Math.Floor(costotelefonata.Value / pianoapplicato.ArrotondamentoCosto.Value) * pianoapplicato.ArrotondamentoCosto.Value;

                                                        if (costoprec != costotelefonata)
                                                            costotelefonata = costoprec + pianoapplicato.ArrotondamentoCosto.Value;

                                                        break;
                                                    //costo al valore più vicino
                                                    case "R":
                                                        costotelefonata = (Libreria.FunzioniNumeriche.Arrotonda(costotelefonata.Value / pianoapplicato.ArrotondamentoCosto.Value, 0)) * pianoapplicato.ArrotondamentoCosto.Value;

                                                        break;

                                                }
                                            }
                                            // The plan's minimum cost is applied after rounding,
                                            // so it can raise the rounded value.
                                            if (!pianoapplicato.CostoMinimo.IsNullOrZero() && costotelefonata < pianoapplicato.CostoMinimo)
                                                costotelefonata = pianoapplicato.CostoMinimo;
                                            if (costotelefonata != null)
                                            {
                                                //moltiplicatore
                                                if (!moltiplicatore.IsNullOrZero())
                                                    costotelefonata = Libreria.FunzioniNumeriche.Arrotonda(costotelefonata.Value * moltiplicatore.Value, 2);
                                                if (!arrotondamento.IsNullOrZero())
                                                    costotelefonata = Convert.ToDecimal((int)((costotelefonata.Value * 100 / arrotondamento.Value)) * arrotondamento.Value) / 100;


                                            }


                                        }

                                    }
                                }
                            }
                        }

                        finally
                        {

                            // The files context is created by hand rather than in a using block,
                            // so it is disposed here whether or not the pricing code throws.
                            if (DNROC != null)
                                DNROC.Dispose();
                        }



                    }
                }
            }
            return costotelefonata;
        }
        internal void AggiornaTelefonata(Telefono telefonata)
        {

            using (LibreriaDBContext dbc = new LibreriaDBContext())
            {
                // Loads the stored row by Id. CopiaProprieta overwrites its values with the edited
                // object, and Salvadati persists them.
                var x = dbc.telefono.FirstOrDefault(x => x.Id == telefonata.Id);

                telefonata.CopiaProprieta(x);
                dbc.Salvadati();
            }

        }
        internal ObservableCollection<Tabelle> GetReparti()
        {
            using (LibreriaDBContext dbc = new LibreriaDBContext())
            {
                // The ObservableCollection constructor enumerates the query while the context is
                // still open, so the rows are read before the context is disposed.
                return new ObservableCollection<Tabelle>(dbc.reparti.Select(reparti => new Tabelle() { Id = reparti.Id, Descrizione = reparti.Descrizione }));
            }

        }
        /// <summary>
        /// Prices durata seconds of one band (fascia) starting at dataora. Each loop pass finds the
        /// rate row for the current day type and time slot, charges either all remaining seconds or
        /// the seconds up to the slot end, then moves the clock forward and repeats. Cost is per
        /// minute, pro-rated by seconds and rounded to two decimals at each step.
        /// </summary>
        private decimal? valoredurata(pianitelefonicicosti pianoapplicato, DateTime dataora, int fascia, int durata)
        {
            decimal? costo = null;
            var durataresidua = durata;

            var xdataora = dataora;
            while (durataresidua != 0)
            {
                var tipogiorno = 0;
                // Day type 2 covers holidays, as reported by Varie.GiornoFestivo, and Sundays. Day
                // type 1 is Saturday, and every other day is 0.
                if (Varie.GiornoFestivo(xdataora))
                {
                    tipogiorno = 2;
                }
                else
                {
                    switch (xdataora.DayOfWeek)
                    {
                        case DayOfWeek.Saturday:
                            tipogiorno = 1;
                            break;
                        case DayOfWeek.Sunday:
                            tipogiorno = 2;
                            break;

                    }
                    
                }

                var tariffa = pianoapplicato.pianitelefonicicostiorari.FirstOrDefault(x => x.TipoFascia == fascia && x.TipoGiorno == tipogiorno);

                // When the band has no row for the specific day type, the weekday row (TipoGiorno
                // 0) is used. If that is missing too, the remaining duration is dropped uncharged.
                if (tariffa == null)
                    tariffa = pianoapplicato.pianitelefonicicostiorari.FirstOrDefault(x => x.TipoFascia == fascia && x.TipoGiorno == 0);

                if (tariffa != null)
                {
                    TimeSpan? ora = null;
                    decimal? costoora = null;
                    // Reads the four slot pairs Ora1..Ora4 / Costo1..Costo4 by reflection, in
                    // order. It stops at the first slot whose end time is at or after the current
                    // time of day, or whose end is 23:59.
                    for (var xora = 1; xora <= 4; xora++)
                    {
                        ora = (TimeSpan?)tariffa.GetType().GetProperty("Ora" + xora.ToString("0")).GetValue(tariffa, null);
                        costoora = (decimal?)tariffa.GetType().GetProperty("Costo" + xora.ToString("0")).GetValue(tariffa, null);


                        if (ora != null && (ora == new TimeSpan(23, 59, 0) || xdataora.TimeOfDay <= ora))
                        {
                            break;
                        }

                    }

                    if (ora != null && costoora != null)
                    {
                        // A 23:59 slot end stands for the end of the day, so it is widened to
                        // 24:00. This lets calls up to midnight fit in the last slot.
                        if (ora == new TimeSpan(23, 59, 0))
                            ora = new TimeSpan(1, 0, 0, 0);
                        if ((xdataora.TimeOfDay.Add(new TimeSpan(0, 0, durataresidua))) <= ora)
                        {
                            costo = FunzioniNumeriche.AggiungiValore(costo, Math.Round(costoora.Value * durataresidua/ 60, 2));
                            durataresidua = 0;

                        }
                        else
                        {
                            // Charges the seconds up to and including the slot end. Example: at
                            // 17:59:30 with a slot ending at 18:00 and 120 s left, 30+1 = 31 s are
                            // charged at that slot's rate. That leaves 89 s, and the next pass
                            // starts at 18:00:01.
                            var durata1 = (int)(((TimeSpan)ora).TotalSeconds - xdataora.TimeOfDay.TotalSeconds) + 1;



                            costo = FunzioniNumeriche.AggiungiValore(costo, Math.Round(costoora.Value * durata1 / 60, 2));
                            durataresidua = durataresidua - durata1;

                            xdataora = xdataora.AddSeconds(durata1);

                        }
                    }


                }
                else
                {
                    durataresidua = 0;
                }

            }

            

            return costo;
        }
        internal ObservableCollection<Interni> CaricaInterni()
        {
            ObservableCollection<Interni> internilista = new ObservableCollection<Interni>();
            using (LibreriaDBContext dbc = new LibreriaDBContext())
            {
              
                // Inner join on IdRisorsa: only extensions whose IdRisorsa matches a resource are
                // returned, and Camera takes that resource's Codice.
                var join = (from Tinterni in dbc.interni
                        join Trisorse in dbc.risorse on
                        Tinterni.IdRisorsa
                        equals (int?)Trisorse.Id
                        select new
                        {
                            interni = Tinterni,
                            risorse = Trisorse
                        }).ToList();
                Interni interno;
                foreach (var item in join)
                {
                    interno = new Interni();
                    interno.Id = item.interni.Id;
                    interno.Interno = item.interni.Interno;
                    interno.Descrizione = item.interni.Descrizione;
                    interno.VoipName = item.interni.VoipName;
                    interno.IdRisorsa = item.interni.IdRisorsa;
                    if (item.interni.IdRisorsa != null)
                        interno.Camera = item.risorse.Codice;
                    internilista.Add(interno);

                }
            }
            // Extensions are sorted numerically by Interno, unlike rooms, which are sorted by
            // their text code.
            ObservableCollection<Interni> risulta = new ObservableCollection<Interni>(internilista.OrderBy(x => x.Interno));


            return risulta;

        }
        /// <summary>
        /// Inserts the extension when bridator Id is not found. An IdRisorsa of 0 is stored as null,
        /// meaning no room.
        /// </summary>
        internal void AggiornaInterno(Interni interno)
        {
            using (LibreriaDBContext dbc = new LibreriaDBContext())
            {
                var x = dbc.interni.FirstOrDefault(z => z.Id == interno.Id);
                if (x == null)
                {
                    x = new interni();
                    
                    dbc.interni.Add(x);
                }
                // The properties are copied after a new entity is added to the context, so new and
                // existing rows are filled the same way before saving.
                interno.CopiaProprieta(x);
                if (x.IdRisorsa == 0)
                    x.IdRisorsa = null;

                dbc.SaveChanges();
                // The Id is written back after saving, so a new extension gets bridator generated key.
                interno.Id = x.Id;
            }
        }
        internal bool CancellaInterno(Interni interno)
        {
            using (LibreriaDBContext dbc = new LibreriaDBContext())
            {
                // When no row has the Id, nothing is removed, and the Salvadati result is still
                // returned.
                var x = dbc.interni.FirstOrDefault(z => z.Id == interno.Id);
                if (x != null) dbc.interni.Remove(x);
                return dbc.Salvadati();
            }
        }
        /// <summary>
        /// Rebuilds the room extensions. Every extension linked to a resource is deleted, and one
        /// is created for each active room whose Codice parses as an integer. Extensions with no
        /// IdRisorsa are left untouched. Rooms with non-numeric codes get no extension.
        /// </summary>
        internal void CreaInterniCamere()
        {
            var camere = CaricaCamere();

            using (LibreriaDBContext dcb = new LibreriaDBContext())
            {
                ObservableCollection<interni> listainterni = new ObservableCollection<interni>(from Tinterni in dcb.interni
                                                                                                where Tinterni.IdRisorsa != null
                                                                                                select Tinterni);
                foreach (var interno in listainterni)
                {

                    // Each removal looks the entity up again by Id in the same context. Deletions
                    // and the new rows are saved together by the single Salvadati call at the end.
                    dcb.interni.Remove(dcb.interni.First(x => x.Id == interno.Id));
                }

                foreach (var item in camere)
                {
                    
                    interni intern = new interni();
                    int interno;
                    if (int.TryParse(item.Codice, out interno))
                    {
                        // The room code becomes the extension number: room "104" gives extension
                        // 104, described as "CAMERA 104".
                        intern.Interno = interno;
                        intern.Descrizione = "CAMERA " + item.Codice;
                        intern.IdRisorsa = item.Id;
                        dcb.interni.Add(intern);
                    }
                }
                dcb.Salvadati();
            }
        }
        internal ObservableCollection<Pianitelefonici> CaricaPianoTelefonici()
        {
            ObservableCollection<Pianitelefonici> lista = new ObservableCollection<Pianitelefonici>();
            using (var dnroc = new LibreriaFilesContext())
            {
                // Loads every plan ordered by Id with its cost rows. Only Id and Descrizione are
                // copied at both levels, and nested rates and prefixes are not loaded.
                var listaft = (from Tpiantel in dnroc.pianitelefonici

                               orderby Tpiantel.Id
                               select new
                               {
                                   pianitelefonici = Tpiantel,
                                   pianitelefonicicosti = (from z in dnroc.pianitelefonicicosti where z.IdPianiTelefonici == Tpiantel.Id select z).ToList()

                               }).ToList();

                foreach (var item in listaft)
                {
                    Pianitelefonici pianitelefonici = new Pianitelefonici();
                    pianitelefonici.Id = item.pianitelefonici.Id;
                    pianitelefonici.Descrizione = item.pianitelefonici.Descrizione;
                    pianitelefonici.ListaCosti = new ObservableCollection<Pianitelefonicicosti>();
                    foreach (var costo in item.pianitelefonicicosti)
                    {
                        Pianitelefonicicosti pianitelefonicicosti = new Pianitelefonicicosti();
                        pianitelefonicicosti.Id = costo.Id;
                        pianitelefonicicosti.Descrizione = costo.Descrizione;
                        pianitelefonici.ListaCosti.Add(pianitelefonicicosti);
                        // ListaCosti is rebuilt sorted by Descrizione after each addition, so once
                        // the loop ends the cost rows are in description order.
                        pianitelefonici.ListaCosti = new ObservableCollection<Pianitelefonicicosti>(pianitelefonici.ListaCosti.OrderBy(o => o.Descrizione));
                    }

                    lista.Add(pianitelefonici);

                }

            }
            return lista;
        }
        /// <summary>
        /// Settings live in the first obvitix row, which must exist. Only the telephone fields and
        /// IdRepartoFrigobar are overwritten.
        /// </summary>
        internal void AggiornaConfigurazione(Obvitix DatiGeneraliHotel)
        {

            using (LibreriaDBContext dbc = new LibreriaDBContext())
            {
                // First() reads the single settings row. Fields not assigned below keep their
                // stored values.
                var dati = dbc.obvitix.First();

                dati.TelefonoCodiceAddebito = DatiGeneraliHotel.TelefonoCodiceAddebito;
                dati.TelefonoValoreScatto = DatiGeneraliHotel.TelefonoValoreScatto;
                dati.TelefonoIdPiano = DatiGeneraliHotel.TelefonoIdPiano;
                dati.TelefonoAreaLocale = DatiGeneraliHotel.TelefonoAreaLocale;
                dati.TelefonoIdPianoLocale = DatiGeneraliHotel.TelefonoIdPianoLocale;
                dati.TelefonoMoltiplicatoreCosto = DatiGeneraliHotel.TelefonoMoltiplicatoreCosto;
                dati.TelefonoArrotondamentoAddebito = DatiGeneraliHotel.TelefonoArrotondamentoAddebito;
                dati.IdRepartoFrigobar = DatiGeneraliHotel.IdRepartoFrigobar;
                dbc.Salvadati();
            }

        }
        internal ObservableCollection<Telefono> CaricaSveglie(string tipo, int? internoiniziale, int? internofinale, DateTime? datainiziale, DateTime? datafinale)
        {
            ObservableCollection<Telefono> telefonate = new ObservableCollection<Telefono>();

            using (LibreriaDBContext dbc = new LibreriaDBContext())
            {

                
                // Unlike CaricaTelefonate, Tipo is matched by prefix. A tipo of "SV", for example,
                // would also return "SVC" records. The other filters run in memory as in
                // CaricaTelefonate.
                ObservableCollection<telefono> lista = new ObservableCollection<telefono>(from Ttelefono in dbc.telefono 
                                                                                   where Ttelefono.Tipo.StartsWith(tipo) 
                                                                                   select Ttelefono);
              
                if (!(datainiziale.IsNullOrZero()))
                    lista = new ObservableCollection<telefono>(from Ttelefono in lista
                                                               where Ttelefono.DataOra.Date >= datainiziale
                                                               select Ttelefono);
                if (!(datafinale.IsNullOrZero()))
                    lista = new ObservableCollection<telefono>(from Ttelefono in lista
                                                               where Ttelefono.DataOra.Date <= datafinale
                                                               select Ttelefono);

                if (!(internoiniziale.IsNullOrZero()))
                    lista = new ObservableCollection<telefono>(from Ttelefono in lista
                                                               where Ttelefono.Interno >= internoiniziale
                                                               select Ttelefono);

                if (!(internofinale.IsNullOrZero()))
                    lista = new ObservableCollection<telefono>(from Ttelefono in lista
                                                               where Ttelefono.Interno <= internofinale
                                                               select Ttelefono);
               

                foreach (var item in lista)
                {
                    var telefonata = new Telefono();
                    item.CopiaProprieta(telefonata);
                    telefonate.Add(telefonata);
                    // The stored DataOra is split into the separate date and time fields that the
                    // wake-up object exposes.
                    telefonata.DataSveglia = item.DataOra.Date;
                    telefonata.OraSveglia = item.DataOra.TimeOfDay;
                }
            }


            // Wake-ups are grouped by extension and then ordered by when each was set up, not by
            // when it rings.
            ObservableCollection<Telefono> risulta = new ObservableCollection<Telefono>(telefonate.OrderBy(x => x.Interno).ThenBy(x => x.DataImpostazione));

            return risulta;
        }
        internal void AggiornaSveglia(Telefono sveglia)
        {



            using (LibreriaDBContext dbc = new LibreriaDBContext())
            {
                // A new telefono row is always inserted, even when sveglia came from an existing
                // record. DataImpostazione records when it was set up.
                var telefono = new telefono();
                sveglia.CopiaProprieta(telefono);
                telefono.DataImpostazione = DateTime.Now;
                // Type "SVC" rings now. Any other type is stored at DataSveglia's date plus
                // OraSveglia's hours, minutes and seconds, with fractions of a second dropped.
                if (sveglia.Tipo == "SVC")
                    telefono.DataOra = System.DateTime.Now;
                else
                    telefono.DataOra = new DateTime(sveglia.DataSveglia.Year, sveglia.DataSveglia.Month, sveglia.DataSveglia.Day, sveglia.OraSveglia.Hours, sveglia.OraSveglia.Minutes, sveglia.OraSveglia.Seconds);

                dbc.telefono.Add(telefono);
                // The matching exchange command uses TipoSveglia and the same date and time
                // choice. Both rows are saved by the one SaveChanges call.
                var interfacciamento = new interfacciamenti();
                interfacciamento.Tipo = sveglia.TipoSveglia;
                if (sveglia.Tipo == "SVC")
                {
                    interfacciamento.Data = DateTime.Now;
                    interfacciamento.Ora = DateTime.Now.TimeOfDay;
                }
                else
                {
                    interfacciamento.Data = sveglia.DataSveglia;
                    interfacciamento.Ora = sveglia.OraSveglia;
                }
                interfacciamento.Interno = sveglia.Interno;
                dbc.interfacciamenti.Add(interfacciamento);
                dbc.SaveChanges();
            }



        }
        /// <summary>
        /// Queues an enable (Tipo 1) or disable (Tipo 2) command for the exchange. The extension
        /// must already exist in interni, because bridator room is read from there.
        /// </summary>
        public void AbilitaInterno(int interno, bool abilita)
        {

            using (LibreriaDBContext dbc = new LibreriaDBContext())
            {
                var interfacciamento = new interfacciamenti();


                interfacciamento.Data = DateTime.Now;
                interfacciamento.DataArrivo = DateTime.Now;
                // The room of the extension is copied onto the command, so a command for an
                // extension with no room carries a null IdRisorsa.
                interfacciamento.IdRisorsa = dbc.interni.FirstOrDefault(x => x.Interno == interno).IdRisorsa;
                interfacciamento.Interno = interno;
                // Data and DataArrivo are both set to the current time, and the command row is
                // saved at once.
                interfacciamento.Tipo = abilita == true ? 1 : 2;
                dbc.interfacciamenti.Add(interfacciamento);
                dbc.Salvadati();
            }


        }
    }
}
