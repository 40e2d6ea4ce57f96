/*
 * Builds three internal reports for this partial view-model. Each one fetches the link list from
 * the activations web service, keeps entries of one type, and matches them by LicenzaUso against
 * the customer links loaded through provider. It then splits each entry's Valori on '|' and passes
 * the resulting collection to ElsatixRepo with an .rdlc layout. StampaCnel lists one row per
 * customer database, CnelTotali sums employees per CNEL code, and StampaModelli counts RT entries
 * per model. Each call overwrites ListaCollegamentiStampa, CNEL descriptions come from ListaCnel,
 * and no report opens when nothing qualifies.
 */
using System.Collections.ObjectModel;
using System.Linq;
using Main;
using Libreria;
using ClientiInterno.Model;
using System;
using LibreriaWS;
using LibreriaWS.WSAttivazioni;
using ClientiInterno.DataAccess;
using System.Collections.Generic;

namespace ClientiInterno.VVModel
{
   public partial class ClientiInternoVVM : System.ComponentModel.INotifyPropertyChanged
   {
      #region Metodi

      /// <summary>
      /// Produces one row per customer database. Each row gets the CNEL code and description
      /// resolved from the link key, or else from the values field.
      /// </summary>
      internal void StampaCnel()
      {
         WSAttivazioniSoapClient wsCollegamenti = EndPoints.CreaIstanzaWSAttivazioni();
         // The whole link list is downloaded and then filtered in memory to the "CD" type.
         ObservableCollection<DatiCollegamento> listaPos = new ObservableCollection<DatiCollegamento>(wsCollegamenti.GetListaCollegamenti().Where(x => x.Tipo == "CD"));
         // This assigns the shared ListaCollegamentiStampa property, so after the call it holds
         // the customer links of this report.
         ListaCollegamentiStampa = provider.GetClientiCollegamenti(this);

         
         ObservableCollection<CNEL> listaClienti = new ObservableCollection<CNEL>();

         foreach (Collegamenti item in ListaCollegamentiStampa)
         {
            // Entries are paired to the customer by LicenzaUso, so a customer with no matching
            // entry adds no rows.
            ObservableCollection<DatiCollegamento> listaPosCliente = new ObservableCollection<DatiCollegamento>(listaPos.Where(x => x.LicenzaUso == item.LicenzaUso));
            bool sw = true;
            foreach (DatiCollegamento posCol in listaPosCliente)
            {
               // As read below, field 0 is the database name, field 1 a CCNL code or "()", and
               // field 2 the employee count. An entry with fewer than three fields throws
               // IndexOutOfRangeException.
               string[] posInfo = posCol.Valori.Split('|');
               CNEL cliente = new CNEL();
               cliente.LicenzaUso = item.LicenzaUso;
               cliente.Cliente = item.Cliente;
               cliente.Database = posInfo[0];
               
               sw = true;
               // The match is case-insensitive through ToUpper. A database such as "AZIENDA_Prova"
               // contains "PROVA" and is skipped.
               if (cliente.Database.ToUpper().Contains("PROVA") || cliente.Database.ToUpper().Contains("PROVE") || cliente.Database.ToUpper().Contains("COPIA") || cliente.Database.ToUpper().Contains("COPIE"))
                  sw = false;

               if (sw)
               {
                  // The second '-' segment of the key is taken as the CNEL code. A key without '-'
                  // leaves one element, and posChiave[1] throws.
                  string[] posChiave = posCol.Chiave.Split("-");
                  if (!String.IsNullOrEmpty(posChiave[1]))
                  {
                     cliente.CodiceCNEL = posChiave[1].Trim();
                     // An unknown code stays in the report in brackets, for example "999" becomes
                     // "[999]" with the description "CNEL non trovato".
                     if (ListaCnel.FirstOrDefault(x => x.Codice == cliente.CodiceCNEL) != null)
                     {
                        cliente.DescrizioneCNEL = ListaCnel.First(x => x.Codice == cliente.CodiceCNEL).Descrizione;
                     }
                     else
                     {
                        cliente.CodiceCNEL = "[" + cliente.CodiceCNEL + "]";
                        cliente.DescrizioneCNEL = "CNEL non trovato";
                     }
                  }
                  else if (!String.IsNullOrEmpty(posInfo[1]) && posInfo[1] != "()")
                  {
                     cliente.CodiceCNEL = posInfo[1].Trim();
                     cliente.DescrizioneCNEL = "CCNL";
                  }
                  else if (String.IsNullOrEmpty(posInfo[1]) || posInfo[1] == "()")
                  {
                     cliente.CodiceCNEL = "";
                     cliente.DescrizioneCNEL = "CNEL/CCNL non impostato";
                  }

                  // Split never yields null elements, so this check always passes. An empty or
                  // non-numeric field 2 makes Convert.ToInt32 throw FormatException.
                  if (posInfo[2] != null)
                     cliente.Dipendenti = Convert.ToInt32(posInfo[2]);

                  listaClienti.Add(cliente);
               }
            }
         }

         if (listaClienti.Count() != 0)
         {
            // ordino per codice cnel + ragione sociale
            listaClienti = new ObservableCollection<CNEL>(listaClienti.OrderBy(x => x.CodiceCNEL).ThenBy(y => y.Cliente));
            // Rows are sorted by plain string order, so the empty code comes first and bracketed
            // unknown codes sort by their '[' prefix.
            ElsatixRepo rep = new ElsatixRepo("ClientiInterno", listaClienti, "ClientiInternoCNEL.rdlc");
            rep.Show();
         }
      }

      /// <summary>
      /// Applies the same database exclusion and code resolution as StampaCnel. It keeps one CNEL
      /// object per resulting code and accumulates employees into it, so the report shows totals
      /// per contract rather than per customer.
      /// </summary>
      internal void CnelTotali()
      {
         WSAttivazioniSoapClient wsCollegamenti = EndPoints.CreaIstanzaWSAttivazioni();
         ObservableCollection<DatiCollegamento> listaPos = new ObservableCollection<DatiCollegamento>(wsCollegamenti.GetListaCollegamenti().Where(x => x.Tipo == "CD"));
         ListaCollegamentiStampa = provider.GetClientiCollegamenti(this);

         ObservableCollection<CNEL> listaClienti = new ObservableCollection<CNEL>();

         foreach (Collegamenti item in ListaCollegamentiStampa)
         {
            ObservableCollection<DatiCollegamento> listaPosCliente = new ObservableCollection<DatiCollegamento>(listaPos.Where(x => x.LicenzaUso == item.LicenzaUso));
            bool sw = true;
            foreach (DatiCollegamento posCol in listaPosCliente)
            {
               string[] posInfo = posCol.Valori.Split('|');

               sw = true;
               if (posInfo[0].ToUpper().Contains("PROVA") || posInfo[0].ToUpper().Contains("PROVE") || posInfo[0].ToUpper().Contains("COPIA") || posInfo[0].ToUpper().Contains("COPIE"))
                  sw = false;

               if (sw)
               {
                  string codice = String.Empty;
                  string descrizione = String.Empty;

                  // Carico il CNEL
                  CNEL cliente = new CNEL();
                  // Prendo prima il dato su chiave
                  string[] posChiave = posCol.Chiave.Split("-");
                  // Se non è vuoto lo prendo da quello
                  if (!String.IsNullOrEmpty(posChiave[1]))
                  {
                     codice = posChiave[1].Trim();
                     if (ListaCnel.FirstOrDefault(x => x.Codice == codice) != null)
                     {
                        descrizione = ListaCnel.First(x => x.Codice == codice).Descrizione;
                     }
                     else
                     {
                        codice = "[" + codice + "]";
                        descrizione = "CNEL non trovato";
                     }
                  }
                  // se non ce l'ho la utilizzo dei valori
                  else if (!String.IsNullOrEmpty(posInfo[1]) && posInfo[1] != "()")
                  {
                     codice = posInfo[1].Trim();
                     descrizione = "CCNL";
                  } // a questo punto controllo che sia stato impostato un dato qualsiasi
                  else if (String.IsNullOrEmpty(posInfo[1]) || posInfo[1] == "()")
                  {
                     codice = "";
                     descrizione = "CNEL/CCNL non impostato";
                  }
                  // se nella mia lista non è ancora presente il codice cnel, lo inserisco
                  if (listaClienti.FirstOrDefault(x => x.CodiceCNEL == codice) == null)
                  {
                     cliente.CodiceCNEL = codice;
                     cliente.DescrizioneCNEL = descrizione;
                     listaClienti.Add(cliente);
                  }
                  else // altrimenti prendo il cliente già presente e ci aggiungo il restosenza ricrearlo
                  {
                     // The CNEL created above is discarded here, and the existing row for the code
                     // receives the employees.
                     cliente = listaClienti.FirstOrDefault(x => x.CodiceCNEL == codice);
                  }

                  if (posInfo[2] != null)
                  cliente.Dipendenti = FunzioniNumeriche.AggiungiValore(cliente.Dipendenti, Convert.ToInt32(posInfo[2]));
               }
            }
         }

         if (listaClienti.Count() != 0)
         {
            // ordino per codice cnel
            listaClienti = new ObservableCollection<CNEL>(listaClienti.OrderBy(x => x.CodiceCNEL));
            ElsatixRepo rep = new ElsatixRepo("ClientiInterno", listaClienti, "ClientiInternoCNELTotali.rdlc");
            rep.Show();
         }
      }

      /// <summary>
      /// Counts RT entries per model and prints them with the overall count. It exits at once
      /// unless the type filter is "RT".
      /// </summary>
      internal void StampaModelli()
      {
         if (TipoCollegamentoFiltro != "RT")
            return;

         WSAttivazioniSoapClient wsCollegamenti = EndPoints.CreaIstanzaWSAttivazioni();
         ObservableCollection<DatiCollegamento> listaPos = new ObservableCollection<DatiCollegamento>(wsCollegamenti.GetListaCollegamenti().Where(x => x.Tipo == TipoCollegamentoFiltro));
         ListaCollegamentiStampa = provider.GetClientiCollegamenti(this);

         ObservableCollection<Collegamenti> listaPosTrovate = new ObservableCollection<Collegamenti>();
         int nrRT = 0;

         // Choosing the emulator type clears both exclusion switches. The fields stay false after
         // this call returns.
         if (TipoRTFiltro == "DNRRT")
         {
            swEscludiEmulatore = false;
            swEscludiDuplicati = false;
         }

         foreach (Collegamenti item in ListaCollegamentiStampa)
         {
            ObservableCollection<DatiCollegamento> listaPosCliente = new ObservableCollection<DatiCollegamento>(listaPos.Where(x => x.LicenzaUso == item.LicenzaUso));

            foreach (DatiCollegamento posCol in listaPosCliente)
            {
               // The flag is reset for each entry, so one rejected entry does not affect the next.
               bool sw = true;
               string[] posInfo = posCol.Valori.Split('|');

               // An empty RT type filter keeps every RT type, and otherwise field 0 must equal it
               // exactly.
               if (!String.IsNullOrEmpty(TipoRTFiltro))
               {
                  if (posInfo[0] != TipoRTFiltro)
                     sw = false;
               }

               if (posInfo[0] == "DNRRT" && swEscludiEmulatore)
                  sw = false;

               // The model is read before the filter result is checked, so even rejected entries
               // need at least five fields or they throw.
               string modello = posInfo[4];


               if (sw)
               {
                  // Collegamenti is reused as a report row: Valori holds the model, NrRT the count
                  // and LicenzaUso the formatted count.
                  Collegamenti pos = listaPosTrovate.FirstOrDefault(x => x.Valori == modello);
                  if (pos == null)
                  {
                     pos = new Collegamenti();
                     pos.Valori = modello;
                     listaPosTrovate.Add(pos);
                  }

                  pos.NrRT += 1;
                  // The total across all models is passed to the layout as the numeroRT parameter.
                  nrRT += 1;
                  // The count is zero-padded to three digits, for example 7 becomes "007", while
                  // 1234 stays "1234".
                  pos.LicenzaUso = pos.NrRT.ToString("000");
               }
            }
         }

         if (listaPosTrovate.Count() != 0)
         {
            // Rows are ordered alphabetically by model name before printing.
            listaPosTrovate = new ObservableCollection<Collegamenti>(listaPosTrovate.OrderBy(x => x.Valori));
            ParametriReport num = new ParametriReport();
            num.Nome = "numeroRT";
            num.Valore = nrRT.ToString();
            List<ParametriReport> listaParam = new List<ParametriReport>();
            listaParam.Add(num);
            ElsatixRepo rep = new ElsatixRepo("ClientiInterno", listaPosTrovate, "ClientiInternoModelli.rdlc", listaParam);
            rep.Show();
         }
      }
      #endregion
   }

}
