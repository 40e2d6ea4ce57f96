/*
 * Exports the availability view to a semicolon-separated CSV file whose path comes from
 * Varie.SalvaFile, with two layouts chosen by TipoVisualizzazione.Id. For Id 1 or 4 it writes a
 * two-line month and day header, then one row per daily measure from ListaDisponibilita, then rows
 * per room type, per allotment and per series contract. Some rows appear only when their measure
 * is non-zero or when LicenzaUso matches given codes. Any other Id writes the same header shifted
 * four columns right, then one row per booking from ListaDatiPrenotazioni and a totals row; Id 2
 * exports rooms and other Ids export guests. Day values follow the label cells and line up with
 * the day header either by sorting on date or by stepping one day at a time from DataInizio.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using Disponibilita.Model;
using Libreria;

namespace Disponibilita.VVModel
{
    public partial class DisponibilitaVVM : ZENRELORModel
    {
        /// <summary>
        /// Writes the whole export in one pass. The file is opened at the start of each branch and
        /// closed only at its end, and the two branches share no local state.
        /// </summary>
        public void Esporta()
        {
            // Ids 1 and 4 give the availability layout. Every other Id takes the booking branch,
            // where Id 2 selects room counts and any other value selects guest counts.
            if ((TipoVisualizzazione.Id == 1) ||
                (TipoVisualizzazione.Id == 4))
            {
                //Disponibilità
                string Output = Varie.SalvaFile("disponibilita","csv");
                // The writer is created from the path that Varie.SalvaFile returns and is released
                // only by the Close at the end of this branch.
                System.IO.StreamWriter outputFile = new System.IO.StreamWriter(Output);
                //Scrive l'intestazione
                //Descrizione del mese
                System.Text.StringBuilder Intestazione = new System.Text.StringBuilder(";" + InfoGlobali.DescrizioneMese(DataInizio.Month) 
                                                                                                                            + " " 
                                                                                                                            + DataInizio.Year.ToString() 
                                                                                                                            + ";");
                // Counts the days from DataInizio to the end of its month, both included. Example:
                // a start on day 20 of a 31-day month gives 31 - 20 + 1 = 12.
                int numerogiorni = DateTime.DaysInMonth(DataInizio.Year,DataInizio.Month)-DataInizio.Day+1;
                // The leading ";" keeps column 0 for row labels and puts the month name in column
                // 1, the first day column. These numerogiorni - 1 extra separators push the next
                // month's name to column 1 + numerogiorni, which is column 13 in the example, over
                // the first day of the following month.
                for(int ind=0;ind<numerogiorni-1;ind++)
                  Intestazione.Append(";");
                // Taking day 1 before AddMonths(1) keeps a start such as the 31st from being
                // clamped, and it rolls December into January of the next year.
                DateTime nuovamese = new DateTime(DataInizio.Year,DataInizio.Month,1).AddMonths(1);
                Intestazione.Append(InfoGlobali.DescrizioneMese(nuovamese.Month)+" "+nuovamese.Year.ToString());
                outputFile.WriteLine(Intestazione.ToString());
                //Scrive i giorni e le date
                Intestazione = new System.Text.StringBuilder(";");
                // Row 2 holds the day descriptions for the rest of the start month, after the same
                // empty label cell that the data rows use.
                Intestazione.Append(esportadescrizionigiorni(numerogiorni,datainizio));
                // The remaining count is measured against 40 day descriptions. With the 12-day
                // example, 28 are left for the loop below.
                int numerogiorninonvisibili = 40-numerogiorni;
                int numeromese = DataInizio.Month;
                int numeroanno = DataInizio.Year;
                // Each pass either appends a whole month and subtracts bridator length, or appends only
                // the remaining count and stops. The total therefore never exceeds 40 columns.
                while (numerogiorninonvisibili>0){
                   int giorni = DateTime.DaysInMonth(numeroanno, numeromese);
                   if (giorni>numerogiorninonvisibili){
                      //Va bene parziale il mese in corso
                      Intestazione.Append(esportadescrizionigiorni(numerogiorninonvisibili,new DateTime(numeroanno,numeromese,1)));
                      numerogiorninonvisibili=0;
                   }
                   else{
                      numeromese++;
                      // Month 13 wraps to January of the next year, so an export that starts in
                      // November or December carries on into the new year.
                      if(numeromese>12){
                         numeromese=1;
                         numeroanno++;
                      }
                      // The length is read again for the advanced month, so each whole month
                      // appended carries its own day count (28 to 31).
                      giorni = DateTime.DaysInMonth(numeroanno, numeromese);
                      numerogiorninonvisibili-= giorni;
                      Intestazione.Append(esportadescrizionigiorni(giorni,new DateTime(numeroanno,numeromese,1)));
                   }
                }
                outputFile.WriteLine(Intestazione.ToString());
                //Avvisi
                swallotmentgarantite = ListaDisponibilita.Sum(x => x.AllotmentGarantite) > 0;
                swopzione = ListaDisponibilita.Sum(x => x.CamereOpzioni) > 0;
                swallotment = ListaDisponibilita.Sum(x => x.CamereAllotment) > 0;
                swattesa = ListaDisponibilita.Sum(x => x.ListaAttesa) > 0;
                swchiuse = ListaDisponibilita.Sum(x => x.CamereChiuse) > 0;
                swserie = ListaDisponibilita.Sum(x => x.CamereSerie) > 0;
                //Totale camere
                Intestazione = new System.Text.StringBuilder("TOT. CAMERE;");
                // Every daily row is sorted by date so bridator cells line up with the day header
                // columns.
                foreach (var giorno in ListaDisponibilita.OrderBy(x=>x.DatoData))
                    Intestazione.Append(giorno.TotaleCamere.ToString()+";");
                // Each value is followed by a separator, so every daily row ends with an empty
                // cell.
                outputFile.WriteLine(Intestazione.ToString());
                //Camere chiuse
                if (swchiuse)
                {
                    Intestazione = new System.Text.StringBuilder("CHIUSE;");
                    foreach (var giorno in ListaDisponibilita.OrderBy(x => x.DatoData))
                      Intestazione.Append(giorno.CamereChiuse.ToString() + ";");
                    outputFile.WriteLine(Intestazione.ToString());
                }
                //Confermate
                Intestazione = new System.Text.StringBuilder("CONFERMATE INDIV.;");
                // Confirmed individual and group rows are written on every export, with no flag
                // check.
                foreach (var giorno in ListaDisponibilita.OrderBy(x => x.DatoData))
                   Intestazione.Append(giorno.CamereConfermate.ToString() + ";");
                outputFile.WriteLine(Intestazione.ToString());
                //Confermate Gruppi
                Intestazione = new System.Text.StringBuilder("CONFERMATE GRUPPI;");
                foreach (var giorno in ListaDisponibilita.OrderBy(x => x.DatoData))
                   Intestazione.Append(giorno.ConfermateGruppi.ToString() + ";");
                outputFile.WriteLine(Intestazione.ToString());
                //Confermate Allotment
                if ((InfoGlobali.LicenzaUso == "23") || (InfoGlobali.LicenzaUso == "904"))
                {
                    // The allotment-confirmed row is written only for the two LicenzaUso codes
                    // tested in the condition above.
                    Intestazione = new System.Text.StringBuilder("CONFERMATE ALLOTMENTS;");
                    foreach (var giorno in ListaDisponibilita.OrderBy(x => x.DatoData))
                      Intestazione.Append(giorno.ConfermateAllotment.ToString() + ";");
                    outputFile.WriteLine(Intestazione.ToString());
                }
                if (InfoGlobali.LicenzaUso =="463")
                {
                    // For this LicenzaUso code the same ConfermateAllotment values are written
                    // under a different label, followed by a row of ConfermateTopFlight values.
                    Intestazione = new System.Text.StringBuilder("CONFERMATE TUI;");
                    foreach (var giorno in ListaDisponibilita.OrderBy(x => x.DatoData))
                      Intestazione.Append(giorno.ConfermateAllotment.ToString() + ";");
                    outputFile.WriteLine(Intestazione.ToString());
                    Intestazione = new System.Text.StringBuilder("CONFERMATE TOPFLIGHT;");
                    foreach (var giorno in ListaDisponibilita.OrderBy(x => x.DatoData))
                      Intestazione.Append(giorno.ConfermateTopFlight.ToString() + ";");
                    outputFile.WriteLine(Intestazione.ToString());
                }
                //Disponibilità effettiva
                Intestazione = new System.Text.StringBuilder("CAMERE DISPONIBILI;");
                // The available-rooms row reports SaldoConfermate for each day and is always
                // written.
                foreach (var giorno in ListaDisponibilita.OrderBy(x => x.DatoData))
                  Intestazione.Append(giorno.SaldoConfermate.ToString() + ";");
                outputFile.WriteLine(Intestazione.ToString());       
                //% Occupazione
                if ((InfoGlobali.LicenzaUso !="160")&&(InfoGlobali.LicenzaUso !="92")){
                   // The percentage row is skipped only for the two LicenzaUso codes excluded by
                   // the condition.
                   Intestazione = new System.Text.StringBuilder("% OCCUPAZIONE;");
                   foreach (var giorno in ListaDisponibilita.OrderBy(x => x.DatoData))
                   {
                     // Occupancy counts only rooms that are not closed: totale = TotaleCamere -
                     // CamereChiuse, and occupate = totale - SaldoConfermate.
                     int totale = (giorno.TotaleCamere - giorno.CamereChiuse);
                     int occupate =totale-giorno.SaldoConfermate;
                     int percentuale = 0; 
                     // Integer arithmetic truncates, and the zero check avoids dividing by zero
                     // when TotaleCamere equals CamereChiuse, leaving the cell at 0. Example: 50
                     // rooms, 5 closed and a balance of 12 give totale 45, occupate 33 and 3300 /
                     // 45 = 73.
                     if (totale!=0)  percentuale = occupate*100/totale;   
                     Intestazione.Append(percentuale.ToString()+";");
                   }
                   outputFile.WriteLine(Intestazione.ToString());
                }
               
                //Allotment Garantiti   
                if (swallotmentgarantite)
                {
                   // Guaranteed allotments produce two rows, the daily AllotmentGarantite and
                   // SaldoAllotmentGarantito values, and only when swallotmentgarantite is set.
                   Intestazione = new System.Text.StringBuilder("ALLOTMENT GARANTITE;");
                   foreach (var giorno in ListaDisponibilita.OrderBy(x => x.DatoData))
                      Intestazione.Append(giorno.AllotmentGarantite.ToString() + ";");
                   outputFile.WriteLine(Intestazione.ToString());
                   Intestazione = new System.Text.StringBuilder("SALDO GARANTITO;");
                   foreach (var giorno in ListaDisponibilita.OrderBy(x => x.DatoData))
                      Intestazione.Append(giorno.SaldoAllotmentGarantito.ToString() + ";");
                   outputFile.WriteLine(Intestazione.ToString());
                }

                //Opzioni
                if (swopzione)
                {
                  Intestazione = new System.Text.StringBuilder("OPZIONE;");
                  foreach (var giorno in ListaDisponibilita.OrderBy(x => x.DatoData))
                    Intestazione.Append(giorno.CamereOpzioni.ToString() + ";");
                  outputFile.WriteLine(Intestazione.ToString());
                }
                //Allotment                
                if (swallotment)
                {
                  Intestazione = new System.Text.StringBuilder("ALLOTMENT;");
                  foreach (var giorno in ListaDisponibilita.OrderBy(x => x.DatoData))
                    Intestazione.Append(giorno.CamereAllotment.ToString() + ";");
                  outputFile.WriteLine(Intestazione.ToString());
                }
                //Serie
                if (swserie)
                {
                   Intestazione = new System.Text.StringBuilder("SERIE;");
                    foreach (var giorno in ListaDisponibilita.OrderBy(x => x.DatoData))
                      Intestazione.Append(giorno.CamereSerie.ToString() + ";");
                    outputFile.WriteLine(Intestazione.ToString());
                }
                // SALDO is written only when at least one of the option, allotment or series rows
                // was written.
                if (swopzione||swallotment||swserie)
                {
                  //Saldo
                    Intestazione = new System.Text.StringBuilder("SALDO;");
                    foreach (var giorno in ListaDisponibilita.OrderBy(x => x.DatoData))
                      Intestazione.Append(giorno.Saldo.ToString() + ";");
                    outputFile.WriteLine(Intestazione.ToString());
                }

                //Lista d'attesa
                if (swattesa)
                {
                    Intestazione = new System.Text.StringBuilder("LISTA D'ATTESA;");
                    foreach (var giorno in ListaDisponibilita.OrderBy(x => x.DatoData))
                      Intestazione.Append(giorno.ListaAttesa.ToString() + ";");
                    outputFile.WriteLine(Intestazione.ToString());
                }
                //Scrive le singole tipologie con le relative disponibilità  
                outputFile.WriteLine("DISPONIBILITA' PER TIPOLOGIA");
                // Only room types flagged VisualizzaSuDisponibilita and with a non-empty
                // Descrizione get a row, labelled with Codice followed by Descrizione.
                foreach (var tipologia in ListaTipologie.Where(x => x.VisualizzaSuDisponibilita))
                 if (!string.IsNullOrEmpty(tipologia.Descrizione))
                 { 
                    Intestazione = new System.Text.StringBuilder(tipologia.Codice+" "+tipologia.Descrizione+";");
                    DateTime corrente = DataInizio;
                    // Steps one day at a time over provider.giornidisponibilita days from
                    // DataInizio. A day with no matching entry in ListaDisponibilitaTipologie gets
                    // an empty cell, so later values stay under their own dates. Each lookup scans
                    // the whole list, so the cost grows with types times days times entries.
                    while (corrente <= DataInizio.AddDays(provider.giornidisponibilita - 1))
                    {  
                      // Dates are compared with ==, so a matching DatoData must also match
                      // DataInizio's time of day.
                      var dispdata = ListaDisponibilitaTipologie.FirstOrDefault(x=>(x.Tipologia == tipologia.Id)&&(x.DatoData == corrente));
                      if (dispdata==null)
                        Intestazione.Append(";");
                      else 
                        Intestazione.Append(dispdata.NumeroCamere.ToString()+";");  
                      corrente = corrente.AddDays(1);  
                    }
                    outputFile.WriteLine(Intestazione.ToString());
                   

                 }
                //Scrive gli allotments
                if (listaallotment != null)
                {
                    // The allotment and series-contract sections are written only when
                    // listaallotment exists and holds at least one entry; otherwise the file ends
                    // after the room-type rows.
                    if (listaallotment.Count > 0)
                    {
                        // Active entries are first copied into a separate list and then removed in
                        // their own loop, because removing items from listaallotment while
                        // enumerating it would throw.
                        var allotmentatt = listaallotment.Where(x => x.Attivo == true).ToList();
                        foreach (var aattivo in allotmentatt)
                            listaallotment.Remove(aattivo);
                        Allotment tatt = null;
                        var listatotali = new ObservableCollection<Allotment>();
                        // swordinetipologia picks the grouping. When false, totals are grouped by
                        // Descrizione on a list rebuilt from the active entries of ListaAllotment.
                        // When true, totals are grouped by Tipologia on the entries still in
                        // listaallotment, reordered by TipoAllotment, then Tipologia, then
                        // Descrizione.
                        if (!swordinetipologia)
                        {
                            listaallotment = new System.Collections.ObjectModel.ObservableCollection<Allotment>(ListaAllotment.Where(x => x.Attivo == true)
                                                  .OrderBy(z => z.Tipologia).ThenBy(s => s.TipoAllotment)
                                                  .ThenBy(w => w.Descrizione));
                            //Inserisce il totale per descrizione
                            var contdes = string.Empty;
                            // Walks the sorted list and opens a new total whenever Descrizione
                            // differs from the previous entry's. This gives one total per run of
                            // equal descriptions in this order, and tatt collects the daily sums
                            // of the current run.
                            foreach (var atotDes in listaallotment)
                            {
                                if (atotDes.Descrizione !=contdes)
                                {
                                    contdes = atotDes.Descrizione;
                                    // Total rows are marked with Id -999 and Descrizione "TOTALE",
                                    // and their Tipologia holds the group's description.
                                    tatt = new Allotment();
                                    listatotali.Add(tatt);
                                    tatt.Descrizione = "TOTALE";
                                    tatt.Id = -999;
                                    tatt.Tipologia = atotDes.Descrizione;
                                    tatt.Dati = new List<DatiAllotment>();
                                }
                                foreach (var datodes in atotDes.Dati)
                                {
                                  // Dates are merged within each group. The first time a date
                                  // appears it creates a DatiAllotment starting at 0, and later
                                  // entries for the same date add into that one.
                                  DatiAllotment dtatt = tatt.Dati.FirstOrDefault(x => x.Data == datodes.Data);
                                  if (dtatt == null)
                                  {
                                    dtatt = new DatiAllotment();
                                    dtatt.Data = datodes.Data;
                                    dtatt.NumeroCamere = 0;
                                    tatt.Dati.Add(dtatt);    
                                  }
                                  // Null and non-positive counts are skipped, so a date seen only
                                  // with such values stays at 0 in the total.
                                  if ((datodes.NumeroCamere!=null)&&(datodes.NumeroCamere>0))
                                    dtatt.NumeroCamere = FunzioniNumeriche.AggiungiValore(dtatt.NumeroCamere,datodes.NumeroCamere);
                                }
                            }
                            //Ridistribuisce
                            foreach (var attot in listatotali)
                            {
                                // Each total is inserted right after the last entry of bridator group,
                                // found by position in ListaAllotment.
                                var indici = ListaAllotment.IndexOf(ListaAllotment.LastOrDefault(x=>x.Descrizione == attot.Descrizione));
                                listaallotment.Insert(indici+1, attot);
                            }                        
                        }
                        else
                        {
                            //Sostituisce con quelli ordinati per tipologia
                            listaallotment = new System.Collections.ObjectModel.ObservableCollection<Allotment>(listaallotment
                                                  .OrderBy(z => z.TipoAllotment).ThenBy(s => s.Tipologia)
                                                  .ThenBy(w => w.Descrizione));
                            //Inserisce il totale per tipologia
                            var contdes = string.Empty;
                            // Totals here work the same way as in the contract branch, but are
                            // keyed on Tipologia, and the total's Tipologia holds that key.
                            foreach (var atotDes in listaallotment)
                            {
                                if (atotDes.Tipologia !=contdes)
                                {
                                    contdes = atotDes.Tipologia;
                                    tatt = new Allotment();
                                    listatotali.Add(tatt);
                                    tatt.Descrizione = "TOTALE";
                                    tatt.Id = -999;
                                    tatt.Tipologia = atotDes.Tipologia;
                                    tatt.Dati = new List<DatiAllotment>();

                                }
                                foreach (var datodes in atotDes.Dati)
                                {
                                  DatiAllotment dtatt = tatt.Dati.FirstOrDefault(x => x.Data == datodes.Data);
                                  if (dtatt == null)
                                  {
                                    dtatt = new DatiAllotment();
                                    dtatt.Data = datodes.Data;
                                    dtatt.NumeroCamere = 0;
                                    tatt.Dati.Add(dtatt);

                                  }
                                  if ((datodes.NumeroCamere!=null)&&(datodes.NumeroCamere>0))
                                    dtatt.NumeroCamere = FunzioniNumeriche.AggiungiValore(dtatt.NumeroCamere,datodes.NumeroCamere);
                                }
                            }
                            //Ridistribuisce
                            foreach (var attot in listatotali)
                            {
                                // The insert position is looked up in ListaAllotment and then
                                // applied to listaallotment.
                                var indici = ListaAllotment.IndexOf(ListaAllotment.LastOrDefault(x=>x.Tipologia == attot.Tipologia));
                                listaallotment.Insert(indici+1, attot);
                            }                        
                        }

                        //Mette i normali
                        if (!swordinetipologia) 
                            Intestazione = new System.Text.StringBuilder("DISPONIBILITA' PER ALLOTMENT PER CONTRATTO");
                        else   
                            Intestazione = new System.Text.StringBuilder("DISPONIBILITA' PER ALLOTMENT PER TIPOLOGIA");
                        // The section title follows the same swordinetipologia choice as the
                        // grouping above.
                        outputFile.WriteLine(Intestazione.ToString());
                        // These rows come from the active entries of ListaAllotment, labelled with
                        // Tipologia and Descrizione. Each value is preceded by its separator, so
                        // the first value lands in column 1 and the row has no trailing empty
                        // cell. Cells follow Dati sorted by Data, with no empty cell for a missing
                        // day.
                        foreach (Allotment allotment in ListaAllotment.Where(x=>x.Attivo==true))
                        {
                            Intestazione = new System.Text.StringBuilder(allotment.Tipologia+" " + allotment.Descrizione);                   
                            foreach (var giorno in allotment.Dati.OrderBy(x=>x.Data))
                            {
                                Intestazione.Append(";"+giorno.NumeroCamere.ToString()); 
                            }
                            outputFile.WriteLine(Intestazione.ToString());
                        } 
                        //Scrive il riepilogo dei contratti attivi e scaduti
                        outputFile.WriteLine("DISPONIBILITA' PER CONTRATTI DI SERIE");
                        //Estrae i distinti contratti
                        ObservableCollection<int> listacontratti = new ObservableCollection<int>(ListaDatiSerie.OrderBy(x=>x.Contratto).Select(x=>x.IdContratto).Distinct());
                        // Contract ids are taken in contract-name order, with duplicates removed
                        // by Distinct. Each contract gets an "ATT." row of Attive values and a
                        // "SCAD." row of Scadute values, and the suffix is appended straight to
                        // the contract name.
                        foreach (int idcontratto in listacontratti)
                        {
                            // FirstOrDefault always finds an entry here, because the id was read
                            // from ListaDatiSerie itself.
                            Intestazione = new System.Text.StringBuilder(ListaDatiSerie.FirstOrDefault(x=>x.IdContratto==idcontratto).Contratto+"ATT.");
                            DateTime corrente = DataInizio;
                            // Same day-by-day stepping as the room-type rows: a day with no
                            // ListaDatiSerie entry for this id and date gets an empty cell.
                            while (corrente <= DataInizio.AddDays(provider.giornidisponibilita - 1))
                            {  
                              var contratto =ListaDatiSerie.FirstOrDefault(x=>(x.IdContratto == idcontratto)&&(x.Data ==corrente));
                              if (contratto==null)
                                Intestazione.Append(";");
                              else 
                                Intestazione.Append(contratto.Attive+";");  
                              corrente = corrente.AddDays(1);  
                            }   
                            outputFile.WriteLine(Intestazione.ToString());
                            Intestazione = new System.Text.StringBuilder(ListaDatiSerie.FirstOrDefault(x=>x.IdContratto==idcontratto).Contratto+"SCAD.");
                            // corrente is reset so the expired row starts again at DataInizio and
                            // covers the same days as the active row.
                            corrente = DataInizio;
                            while (corrente <= DataInizio.AddDays(provider.giornidisponibilita - 1))
                            {  
                              var contratto =ListaDatiSerie.FirstOrDefault(x=>(x.IdContratto == idcontratto)&&(x.Data ==corrente));
                              if (contratto==null)
                                Intestazione.Append(";");
                              else 
                                Intestazione.Append(contratto.Scadute+";");  
                              corrente = corrente.AddDays(1);  
                            }
                            outputFile.WriteLine(Intestazione.ToString());
                        }
                    }
                }
                // Flush and Close write out the buffered text and release the file. Nothing is
                // written after this point in this branch.
                outputFile.Flush();
                outputFile.Close();
            }
            else
            {
               //Prenotazioni
               string Output=Varie.SalvaFile("prenotazioni"+(TipoVisualizzazione.Id == 2 ? "camere" : "postiletto"),"csv");
               // The name passed to Varie.SalvaFile ends in "camere" when Id is 2 and "postiletto"
               // otherwise, matching whether rooms or guests are exported below.
               System.IO.StreamWriter outputFile = new System.IO.StreamWriter(Output);
               //Scrive l'intestazione
                //Descrizione del mese
               System.Text.StringBuilder Intestazione = new System.Text.StringBuilder(";;;;" 
                                                                                                                           +InfoGlobali.DescrizioneMese(DataInizio.Month) 
                                                                                                                           + " " 
                                                                                                                           + DataInizio.Year.ToString() 
                                                                                                                           + ";");
                //Giorni invisibili
                int numerogiorni = DateTime.DaysInMonth(DataInizio.Year,DataInizio.Month)-DataInizio.Day+1;
                // The four leading separators reserve columns for Progressivo, Descrizione,
                // Agenzia and Tipologia, so the month label sits at column 4 over the first day.
                // These separators then put the next month's label at column 4 + numerogiorni.
                for(int ind=0;ind<numerogiorni-1;ind++)
                  Intestazione.Append(";");

                //Mette la seconda parte dell'intestazione con il mese dopo
                DateTime nuovamese = new DateTime(DataInizio.Year,DataInizio.Month,1).AddMonths(1);
                Intestazione.Append(InfoGlobali.DescrizioneMese(nuovamese.Month)+" "+nuovamese.Year.ToString());
                outputFile.WriteLine(Intestazione.ToString());
                //Scrive i giorni e le date
                Intestazione = new System.Text.StringBuilder(";;;;");
                // Builds the same day descriptions as the availability branch, shifted right by
                // the four label columns.
                Intestazione.Append(esportadescrizionigiorni(numerogiorni,datainizio));
                int numerogiorninonvisibili = 40-numerogiorni;
                int numeromese = DataInizio.Month;
                int numeroanno = DataInizio.Year;
                while (numerogiorninonvisibili>0){
                   int giorni = DateTime.DaysInMonth(numeroanno, numeromese);
                   if (giorni>numerogiorninonvisibili){
                      //Va bene parziale il mese in corso
                      Intestazione.Append(esportadescrizionigiorni(numerogiorninonvisibili,new DateTime(numeroanno,numeromese,1)));
                      numerogiorninonvisibili=0;
                   }
                   else{
                      numeromese++;
                      if(numeromese>12){
                         numeromese=1;
                         numeroanno++;
                      }
                      giorni = DateTime.DaysInMonth(numeroanno, numeromese);
                      numerogiorninonvisibili-= giorni;
                      Intestazione.Append(esportadescrizionigiorni(giorni,new DateTime(numeroanno,numeromese,1)));
                   }
                }
                outputFile.WriteLine(Intestazione.ToString());
                //Scrive le righe delle prenotazioni
                System.Text.StringBuilder Riga = new System.Text.StringBuilder();
                // Bookings are sorted by Progressivo before filtering. The filtered listacorrente
                // feeds both the booking rows and the totals, so the totals match the rows
                // written.
                ObservableCollection<DatoPrenotazione> listacorrente = new ObservableCollection<DatoPrenotazione>(ListaDatiPrenotazioni.OrderBy(x=>x.Progressivo));
                if (ContrattoCorrente != null)
                    if (ContrattoCorrente.Id != 0)
                    {
                        // ContrattoCorrente acts as a filter. A null value or Id 0 keeps every
                        // booking, -1 keeps only bookings with a non-empty IdContratto, -2 keeps
                        // only those without one, and any other Id keeps bookings whose
                        // IdContratto equals that Id as text.
                        if(ContrattoCorrente.Id == -1) 
                          listacorrente = new ObservableCollection<DatoPrenotazione>(listacorrente.Where(x => !string.IsNullOrEmpty(x.IdContratto)));
                        else if (ContrattoCorrente.Id == -2)
                          listacorrente = new ObservableCollection<DatoPrenotazione>(listacorrente.Where(x => string.IsNullOrEmpty(x.IdContratto)));
                        else
                          listacorrente = new ObservableCollection<DatoPrenotazione>(listacorrente.Where(x => x.IdContratto == ContrattoCorrente.Id.ToString()));
                    }
                foreach (DatoPrenotazione pren in listacorrente)
                {
                    // Each booking row starts with four label cells, in the same order as the
                    // columns reserved in the header.
                    Riga.Append(pren.Progressivo+";");
                    Riga.Append(pren.Descrizione+";");
                    Riga.Append(pren.Agenzia+";");
                    Riga.Append(pren.Tipologia+";");
                    // Empty cells are written for the days between DataInizio and the booking's
                    // first date. For example, a booking starting three days after DataInizio gets
                    // three empty cells, so bridator first value sits under the right day.
                    var datini = pren.Dati.OrderBy(x=>x.Data).FirstOrDefault();
                    //Porta avanti i valori fino al primo dato.
                    if ((datini !=null)&&(datini.Data>DataInizio)){
                       DateTime giorno=DataInizio;
                       while (giorno < datini.Data){
                         Riga.Append(";");
                         giorno=giorno.AddDays(1);
                       }
                    }
                    // After the padding, one value is written per Dati entry in date order. Days
                    // between two entries get no empty cell, and entries dated before DataInizio
                    // are written as well.
                    foreach (DataPrenotazione dat in pren.Dati.OrderBy(x => x.Data))
                    {
                      // Id 2 writes Camere; any other Id that reaches this branch writes Pax.
                      if (TipoVisualizzazione.Id == 2)
                         Riga.Append(dat.Camere.ToString()+";");
                      else  
                         Riga.Append(dat.Pax.ToString()+";");
                    }
                    outputFile.WriteLine(Riga.ToString());    
                    // The builder is reused for the next booking, so it is cleared after each line
                    // is written.
                    Riga.Clear(); 

                }
                //Totali
                DatoPrenotazione tot = new DatoPrenotazione();
                // tot holds the per-day sums printed by the last row; the row's label is built
                // separately below.
                tot.DataArrivo=DataInizio.AddDays(99);
                tot.Descrizione = "Totale:";
                tot.Dati=new ObservableCollection<DataPrenotazione>();
                DateTime corrente = DataInizio;
                // One total is made for each of provider.giornidisponibilita days from DataInizio.
                // A day that no booking covers gets both sums at 0. Camere and Pax are both
                // summed, whichever one is printed.
                while (corrente <= DataInizio.AddDays(provider.giornidisponibilita - 1)){
                   DataPrenotazione datotot = new DataPrenotazione();
                   datotot.Data = corrente;
                   datotot.Camere=0;
                   // Matching uses exact date equality, so an entry whose time of day differs from
                   // DataInizio's is not counted.
                   foreach (var dati in listacorrente)
                    foreach (var giornata in dati.Dati.Where(x => x.Data == corrente))
                      datotot.Camere+=giornata.Camere;
                   datotot.Pax=0;
                   foreach (var dati in listacorrente)
                    foreach (var giornata in dati.Dati.Where(x => x.Data == corrente))
                      datotot.Pax+=giornata.Pax;
                    corrente=corrente.AddDays(1);
                    tot.Dati.Add(datotot);
                }
                //Ultima riga
                Riga.Append(";;Totale:;;");
                // The label row puts "Totale:" in the third column and starts the sums at column
                // 4, under the first day. Because every day from DataInizio has a total, no
                // padding is needed here.
                foreach (DataPrenotazione dat in tot.Dati.OrderBy(x => x.Data))
                {
                      if (TipoVisualizzazione.Id == 2)
                         Riga.Append(dat.Camere.ToString()+";");
                      else  
                         Riga.Append(dat.Pax.ToString()+";");
                }
                outputFile.WriteLine(Riga.ToString());
                //finalizza il file
                outputFile.Flush();
                // Flushing before Close writes the last buffered lines, then the file is released.
                outputFile.Close();
            }
        }
  }
}
