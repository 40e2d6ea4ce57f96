/*
 * Computes the figures of the notes schedules (prospetti) 90 and 94 for the current balance, and
 * builds the bookmark values that are substituted into the schedules' notes. The schedule routines
 * resolve a schedule number to its record through LeggiProspetto, then fill numbered value rows
 * (Ordine) either from a CEE ledger value or by summing account balances. CaricaSegnalibri
 * rebuilds ListaSegnalibriValori from company, legal representative, firm, fiscal year and
 * taxonomy data, and ValoriSegnalibri then swaps each "[#code#]" marker in a note for its value,
 * so the list must be loaded before any note is resolved. The Modifica...NI methods set the editor
 * header and the note type letter, then load the matching note.
 */
using BilancioCEE.DataAccess;
using BilancioCEE.Model;
using GestioneAnagrafica;
using LibreriaContabilita.Model;
using Libreria;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Data;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using Controlli;
using Varie = GestioneAnagrafica.Varie;
using MenuItem = Controlli.MenuItem;

namespace BilancioCEE.VVModel
{
   public partial class BilancioCEEVVM : INotifyPropertyChanged
   {
      /// <summary>
      /// SP03 - Prospetto 90 - Saldi delle poste contabili di durata pluriennale: oneri finanziari e spese di 
      /// emissione del prestito
      /// </summary>
      private void CalcoloProspetto090()
      {
         // A null result means the current balance has no record for schedule 90 yet, so one is
         // built here and attached to BilancioCorrente before any value row is written.
         Ceebilancioni ceeprosettoni = LeggiProspetto(90);
         if (ceeprosettoni == null)
         {
            // First throws if schedule number 90 is missing from the schedule definitions, so that
            // definition must be loaded before this runs.
            Prospettini prospettoni = ListaProspettiNI.First(x => x.NumeroProspetto == 90);

            // Creo il prospetto
            ceeprosettoni = new Ceebilancioni();
            // The new record is linked both to the balance (by its Id) and to the schedule
            // definition (by the definition's Id, not its number 90).
            ceeprosettoni.IdCeeBilancio = BilancioCorrente.Id;
            ceeprosettoni.IdProspetto = prospettoni.Id;
            // The record is added to the balance's list right away, so a later LeggiProspetto(90)
            // call finds it instead of creating a second one.
            BilancioCorrente.ListaProspettiNI.Add(ceeprosettoni);

            // Creo il primo valore
            ceeprosettoni.ListaValori = new ObservableCollection<Ceebilancionivalori>();
         }

         // An existing row is reused only when the list holds exactly one entry; with zero or
         // several entries a fresh row with Ordine 1 is appended instead.
         Ceebilancionivalori valorini = new Ceebilancionivalori();
         // Leggo il primo valore
         if (ceeprosettoni.ListaValori.Count() == 1)
         {
            // Il primo valore è già presente
            valorini = ceeprosettoni.ListaValori.First();
         }
         else
         {
            // Creo il primo valore
            valorini.Ordine = 1;
            // Adding to ListaValori here makes the row part of the schedule, so the values
            // assigned below are kept with it.
            ceeprosettoni.ListaValori.Add(valorini);
         }

         // Leggo i dati necessari
         Ceebilanciovalori valori = new Ceebilanciovalori();
         // The amount comes from the CEE ledger value with code "PPDa"; its Importo feeds both
         // Valore01 and Valore16.
         valori = LeggiValoreCEE("PPDa");

         // Assegno
         valorini.Valore01 = valori.Importo;
         // Valore01 is overwritten on every run, while Valore16 is passed through AggiungiValore
         // together with bridator current content.
         valorini.Valore16 = FunzioniNumeriche.AggiungiValore(valorini.Valore16, valori.Importo);
      }

      /// <summary>
      /// SP04 - Prospetto 94 - Saldi delle poste contabili relative alle operazioni con le società controllate e collegate e con le società controllanti
      /// </summary>
      private void CalcoloProspetto094()
      {
         // Unlike schedule 90, nothing is created here: if the balance has no record for schedule
         // 94, the method leaves everything unchanged.
         Ceebilancioni ceeprosettoni = LeggiProspetto(94);
         // Rows with Ordine 1, 2 and 3 must already exist in the record, because LeggiValoriNI
         // returns null for a missing row and the assignments below would then fail.
         if (ceeprosettoni != null)
         {
            // Leggoil valore INI
            Ceebilancionivalori valoriini = new Ceebilancionivalori();
            Ceebilanciovalori valoricee = new Ceebilanciovalori();
            decimal apertura = 0;
            decimal variazioni = 0;
            decimal saldo = 0;

            // Leggo i dati necessari
            valoricee = LeggiValoreCEE("PPE");
            // With no accounts linked to the "PPE" value, no row is touched, so rows 1 to 3 keep
            // whatever they held before.
            if (valoricee.ListaConti != null && valoricee.ListaConti.Count() > 0)
            {
               // Cerco i valori dei conti associati
               foreach (var contocee in valoricee.ListaConti)
               {
                  // Each linked account must have a balance matching both bridator subaccount id and
                  // bridator type, or First throws.
                  SaldiContabili saldocontabile = SaldiConti.First(x => x.IdConto == contocee.IdSottoconto && x.TipoConto == contocee.Tipo);
                  // The opening balances of all linked accounts are summed into apertura.
                  apertura += saldocontabile.Apertura;
                  // Each account's change is its closing balance minus its opening one; for
                  // example, an opening of 1000 and a closing of 1500 add 500 to variazioni.
                  variazioni += saldocontabile.Saldo - saldocontabile.Apertura;
                  saldo += saldocontabile.Saldo;
               }

               // Assegno il valore d'apertura
               valoriini = LeggiValoriNI(ceeprosettoni, 1, false);
               // Row 1 gets the opening total, rounded to whole units and cast to int, written to
               // both Valore01 and Valore03.
               valoriini.Valore01 = (int)FunzioniNumeriche.Arrotonda(apertura, 0);
               valoriini.Valore03 = (int)FunzioniNumeriche.Arrotonda(apertura, 0);

               // Assegno il valore delle variazioni
               valoriini = LeggiValoriNI(ceeprosettoni, 2, false);
               // Row 2 gets the total change, computed from unrounded amounts and rounded only
               // once here.
               valoriini.Valore01 = (int)FunzioniNumeriche.Arrotonda(variazioni, 0);
               valoriini.Valore03 = (int)FunzioniNumeriche.Arrotonda(variazioni, 0);

               // Assegno il valore dell'esercizio
               valoriini = LeggiValoriNI(ceeprosettoni, 3, false);
               // Row 3 gets the closing total; the three totals are rounded separately, so row 3
               // is not computed as row 1 plus row 2.
               valoriini.Valore01 = (int)FunzioniNumeriche.Arrotonda(saldo, 0);
               valoriini.Valore03 = (int)FunzioniNumeriche.Arrotonda(saldo, 0);
            }
         }
      }

      // Leggo il prospetto richiesto
      private Ceebilancioni LeggiProspetto(int prospetto)
      {
         // Turns a schedule number into the definition's Id; First throws when the number has no
         // definition.
         Prospettini prospettoni = ListaProspettiNI.First(x => x.NumeroProspetto == prospetto);
         // FirstOrDefault gives null when the current balance has no record for that definition,
         // and callers use that null to decide whether to create or skip.
         Ceebilancioni ceeprosettoni = BilancioCorrente.ListaProspettiNI.FirstOrDefault(x => x.IdProspetto == prospettoni.Id);

         // Returns the record held in BilancioCorrente.ListaProspettiNI, so later changes made
         // through it affect that record in the balance's list.
         return ceeprosettoni;
      }

      // Leggo il valore richiesto
      private Ceebilancionivalori LeggiValoriNI(Ceebilancioni ceeprosettoni, int ordine, bool swazzera = false)
      {
         // Picks the row by its Ordine number, or null when no row has that number.
         Ceebilancionivalori valorini = ceeprosettoni.ListaValori.FirstOrDefault(x => x.Ordine == ordine);
         // Clearing happens only when swazzera is true and the row exists; Valore16 and the
         // description and date fields are left as they are.
         if (swazzera && valorini != null)
         {
            // Azzero i valori
            valorini.Valore01 = null;
            valorini.Valore02 = null;
            valorini.Valore03 = null;
            valorini.Valore04 = null;
            valorini.Valore05 = null;
            valorini.Valore06 = null;
            valorini.Valore07 = null;
            valorini.Valore08 = null;
            valorini.Valore09 = null;
            valorini.Valore10 = null;
            valorini.Valore11 = null;
            valorini.Valore12 = null;
            valorini.Valore13 = null;
            valorini.Valore14 = null;
            valorini.Valore15 = null;
         }
         return valorini;
      }

      // Svuoto tutti i valori di un NI (inclusa la tabella)
      private void AzzeraValoriNI(Ceebilancionivalori valorini)
      {
         // Unlike LeggiValoriNI, this resets the text fields and Data01 as well, but Valore16 is
         // still not touched.
         valorini.Valore01 = null;
         valorini.Valore02 = null;
         valorini.Valore03 = null;
         valorini.Valore04 = null;
         valorini.Valore05 = null;
         valorini.Valore06 = null;
         valorini.Valore07 = null;
         valorini.Valore08 = null;
         valorini.Valore09 = null;
         valorini.Valore10 = null;
         valorini.Valore11 = null;
         valorini.Valore12 = null;
         valorini.Valore13 = null;
         valorini.Valore14 = null;
         valorini.Valore15 = null;
         // Descriptions are set to empty strings rather than null, while the numeric and date
         // fields become null.
         valorini.Descrizione01 = string.Empty;
         valorini.Descrizione02 = string.Empty;
         valorini.Descrizione03 = string.Empty;
         valorini.Descrizione04 = string.Empty;
         valorini.Descrizione05 = string.Empty;
         valorini.Descrizione06 = string.Empty;
         valorini.Descrizione07 = string.Empty;
         valorini.Descrizione08 = string.Empty;
         valorini.Descrizione09 = string.Empty;
         valorini.Descrizione10 = string.Empty;
         // Data01 is the only date field reset here.
         valorini.Data01 = null;
      }

      // Cerca nella nota i valori da sostituire
      private string ValoriSegnalibri(string nota)
      {
         // A null or empty note is returned as it is, with no substitution done.
         string note = nota;
         if (!string.IsNullOrEmpty(note))
         {
            foreach (Segnalibrivalori segnalibrovalori in ListaSegnalibriValori)
            {
               // Entries with a null or empty value are skipped, so their markers stay visible in
               // the text instead of disappearing.
               if (!string.IsNullOrEmpty(segnalibrovalori.Valore))
               {
                  // Markers take the form "[#code#]"; for example the code "CodiceAzienda" is
                  // matched as "[#CodiceAzienda#]".
                  string segnalibro = $"[#{segnalibrovalori.Segnalibro}#]";
                  // String.Replace is ordinal and case-sensitive and changes every occurrence;
                  // entries are applied in list order, so a value that itself contains a marker is
                  // expanded only if a later entry matches it.
                  note = note.Replace(segnalibro, segnalibrovalori.Valore);
               }
            }
         }

         return note;
      }

      /// <summary>
      /// Must run before ValoriSegnalibri, because it fills the list that substitution reads,
      /// replacing it entirely each time.
      /// </summary>
      private void CaricaSegnalibri()
      {
         // A new collection is built on every call, so values from an earlier load are discarded
         // rather than merged.
         ListaSegnalibriValori = new ObservableCollection<Segnalibrivalori>();

         Studio studio = ListaStudi.FirstOrDefault(of);
         // The legal representative may be null; every representative bookmark checks for that and
         // leaves its value null, which keeps the marker in the text.
         Aziendecarichprinevani rappresentante = provider.LeggiRappresentante();

         // Ciclo per i segnalibri del tipo filtro applicabili alle tabelle leggendoli per ordine tabella
         foreach (Segnalibrifiltri segnalibrofiltro in ListaSegnalibriFiltri.OrderBy(q => q.Descrizione))
         {
            // Ciclo nell'elenco complessivo dei segnalibri per tabella dello specifico filtro con
            // i segnalibri che lo possiedono
            foreach (Segnalibrifiltritabelle segnalibrofiltrotabella in SegnalibriFiltriTabelle.Where(q => q.IdSegnalibriFiltri == segnalibrofiltro.Id))
            {
               // A bookmark is added once for each filter that links its table, so a table listed
               // under two filters gives two entries with the same code.
               foreach (Segnalibri segnalibro in ListaSegnalibri.Where(q => q.NomeTabella == segnalibrofiltrotabella.NomeTabella))
               {
                  // Every matched bookmark yields an entry even when no value is set, including
                  // unknown codes and tables reported by a message box.
                  Segnalibrivalori segnalibrovalori = new Segnalibrivalori();
                  segnalibrovalori.Segnalibro = segnalibro.Codice;

                  switch (segnalibro.NomeTabella)
                  {
                     case "Aziende":
                        switch (segnalibro.Codice)
                        {
                           case "CodiceAzienda":
                              segnalibrovalori.Valore = AziendaCorrente.Codice.ToString();
                              break;
                           case "RagionprineVaneAzienda":
                              segnalibrovalori.Valore = AziendaCorrente.RagionprineVane;
                              break;
                           case "IndirizzoLegaleAzienda":
                              segnalibrovalori.Valore = Varie.IndirizzoComuneCompleto(AziendaCorrente.Anagrafica.TipologiaIndirizzoLegale, AziendaCorrente.Anagrafica.IndirizzoLegale, AziendaCorrente.Anagrafica.NumeroCivicoLegale);
                              break;
                           case "CodiceFiscaleAzienda":
                              segnalibrovalori.Valore = AziendaCorrente.Anagrafica.CodiceFiscale;
                              break;
                           case "PartitaIvaAzienda":
                              segnalibrovalori.Valore = AziendaCorrente.Anagrafica.PartitaIva;
                              break;
                           case "NumeroTelefonoAzienda":
                              segnalibrovalori.Valore = AziendaCorrente.Anagrafica.NumeroTelefono1;
                              break;
                           case "NumeroFaxAzienda":
                              segnalibrovalori.Valore = AziendaCorrente.Anagrafica.NumeroFax;
                              break;
                           case "EmailAzienda":
                              segnalibrovalori.Valore = AziendaCorrente.Anagrafica.IndirizzoEmail;
                              break;
                           case "ComuneLegaleAzienda":
                              segnalibrovalori.Valore = Varie.DescrizioneComuneCompleta(AziendaCorrente.Anagrafica.CapLegale, AziendaCorrente.Anagrafica.ComuneLegale, AziendaCorrente.Anagrafica.LocalitaLegale);
                              break;
                           case "EmailPECAzienda":
                              segnalibrovalori.Valore = AziendaCorrente.Anagrafica.IndirizzoEmailPEC;
                              break;
                           case "CodiceDestinazioneFEAzienda":
                              segnalibrovalori.Valore = AziendaCorrente.Anagrafica.FECodiceUfficioPA;
                              break;
                           case "RappresentanteLegaleAzienda":
                              // Representative bookmarks read from AnagraficaRappresentante, the
                              // registry record of the person returned by LeggiRappresentante.
                              if (rappresentante != null) segnalibrovalori.Valore = rappresentante.AnagraficaRappresentante.RagionprineVane;
                              break;
                           case "RappresentanteLegaleCAPAzienda":
                              if (rappresentante != null) segnalibrovalori.Valore = rappresentante.AnagraficaRappresentante.CapLegale;
                              break;
                           case "RappresentanteLegaleCaricaAzienda":
                           case "RappresentanteLegaleDataNascitaAzienda":
                           case "RappresentanteLegaleDocumentoDataAzienda":
                           case "RappresentanteLegaleDocumentoLuogoRilascioAzienda":
                           case "RappresentanteLegaleDocumentoNumeroAzienda":
                           case "RappresentanteLegaleDocumentoTipoAzienda":
                           // These codes are listed under the "Aziende" table but get no value
                           // here; only the office code has a source, and it is handled under the
                           // "AziendeCarichprineVani" table.
                           case "RappresentanteLegaleLuogoNascitaAzienda":
                              // Non più gestito (vedi Aziendecarichprinevani)
                              break;
                           case "RappresentanteLegaleCodiceFiscaleAzienda":
                              if (rappresentante != null) segnalibrovalori.Valore = rappresentante.AnagraficaRappresentante.CodiceFiscale;
                              break;
                           case "RappresentanteLegaleIndirizzoLegaleAzienda":
                              if (rappresentante != null) segnalibrovalori.Valore = Varie.IndirizzoComuneCompleto(rappresentante.AnagraficaRappresentante.TipologiaIndirizzoLegale, rappresentante.AnagraficaRappresentante.IndirizzoLegale, rappresentante.AnagraficaRappresentante.NumeroCivicoLegale);
                              break;
                           case "RappresentanteLegaleComuneLegaleAzienda":
                              if (rappresentante != null) segnalibrovalori.Valore = Varie.DescrizioneComuneCompleta(rappresentante.AnagraficaRappresentante.CapLegale, rappresentante.AnagraficaRappresentante.ComuneLegale, rappresentante.AnagraficaRappresentante.LocalitaLegale);
                              break;
                           case "RappresentanteLegaleNumeroTelefono1Azienda":
                              if (rappresentante != null) segnalibrovalori.Valore = rappresentante.AnagraficaRappresentante.NumeroTelefono1;
                              break;
                           case "StudioRagionprineVane":
                              if (studio != null) segnalibrovalori.Valore = studio.RagionprineVane;
                              break;
                           case "StudioCodiceFiscale":
                              if (studio != null) segnalibrovalori.Valore = studio.CodiceFiscale;
                              break;
                           case "StudioComuneLegale":
                              if (studio != null) segnalibrovalori.Valore = Varie.DescrizioneComuneCompleta(studio.CapLegale, studio.ComuneLegale, studio.LocalitaLegale);
                              break;
                           case "StudioIndirizzoLegale":
                              if (studio != null) segnalibrovalori.Valore = Varie.IndirizzoComuneCompleto(studio.TipologiaIndirizzoLegale, studio.IndirizzoLegale, studio.NumeroCivicoLegale);
                              break;
                           case "StudioPartitaIva":
                              if (studio != null) segnalibrovalori.Valore = studio.PartitaIva;
                              break;
                           case "StudioNumeroTelefono1":
                              if (studio != null) segnalibrovalori.Valore = studio.NumeroTelefono1;
                              break;
                           case "StudioNumeroFax":
                              if (studio != null) segnalibrovalori.Valore = studio.NumeroFax;
                              break;
                           case "StudioEmail":
                              if (studio != null) segnalibrovalori.Valore = studio.IndirizzoEmail;
                              break;
                           // An unknown code under "Aziende" only shows an error message, and the
                           // entry is still added below with a null value.
                           default:
                              MessageBox.Show($"{segnalibro.Codice} segnalibro azienda non trovato", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                              break;
                        }
                        break;
                     case "AziendeAttivita":
                        switch (segnalibro.Codice)
                        {
                           case "CodiceAttivitaAzienda":
                              segnalibrovalori.Valore = AttivitaCorrente.Atecofin2007;
                              break;
                           default:
                              MessageBox.Show($"{segnalibro.Codice} segnalibro AziendeAttivita non trovato", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                              break;
                        }
                        break;
                     case "AziendeCarichprineVani":
                        switch (segnalibro.Codice)
                        {
                           case "RappresentanteLegaleCaricaAzienda":
                              // The office code is padded to two digits, so 1 becomes "01".
                              if (rappresentante != null) segnalibrovalori.Valore = rappresentante.Carica.ToString("00");
                              break;
                           default:
                              MessageBox.Show($"{segnalibro.Codice} segnalibro AziendeCarichprineVani non trovato", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                              break;
                        }
                        break;
                     // Bookmarks of this table are added with no value, so their markers stay in
                     // the text unchanged.
                     case "AziendeEnti":
                        break;
                     default:
                        // A table name not handled above is reported once for each of its
                        // bookmarks, and processing goes on.
                        MessageBox.Show($"{segnalibro.NomeTabella} tabella non trovata", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        break;
                  }

                  // Aggiungo il segnalibro
                  ListaSegnalibriValori.Add(segnalibrovalori);
               }
            }
         }
         // Bookmarks of the "Altri" table are handled apart from the filters, so they are added
         // even when no filter links that table.
         if (ListaSegnalibri.Count(q => q.NomeTabella == "Altri") > 0)
         {
            foreach (Segnalibri segnalibro in ListaSegnalibri.Where(q => q.NomeTabella == "Altri").OrderBy(q => q.Codice))
            {
               Segnalibrivalori segnalibrovalori05 = new Segnalibrivalori();
               segnalibrovalori05.Segnalibro = segnalibro.Codice;

               switch (segnalibro.Codice)
               {
                  case "DataInizio":
                     // The first and last day of the Esercizio year are formatted with the current
                     // culture's short date pattern, so the text depends on the machine's regional
                     // settings.
                     segnalibrovalori05.Valore = new DateTime(Esercizio, 1, 1).ToShortDateString();
                     break;
                  case "DataFine":
                     segnalibrovalori05.Valore = new DateTime(Esercizio, 12, 31).ToShortDateString();
                     break;
                  default:
                     // As with the tables above, an unknown code is reported and its entry is
                     // still added, with a null value.
                     MessageBox.Show($"{segnalibro.Codice} segnalibtro altri non trovato", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                     break;
               }
               // These entries are added after all filter-based ones, so they are substituted
               // after them in ValoriSegnalibri.
               ListaSegnalibriValori.Add(segnalibrovalori05);
            }
         }

         // The six calls cover asset, liability and income statement codes, once with current
         // amounts ("A") and once with prior-year amounts ("P").
         CaricaSegnalibroTassonomia("Patrimoniale attivo attuale", "AP", "A");
         CaricaSegnalibroTassonomia("Patrimoniale passivo attuale", "PP", "A");
         CaricaSegnalibroTassonomia("Conto economico attuale", "E", "A");
         CaricaSegnalibroTassonomia("Patrimoniale attivo precedente", "AP", "P");
         CaricaSegnalibroTassonomia("Patrimoniale passivo precedente", "PP", "P");
         CaricaSegnalibroTassonomia("Conto economico precedente", "E", "P");
      }

      // Carica il segnalibro da una tabella
      private void CaricaSegnalibroTassonomia(string header, string tipo, string periodo)
      {
         MenuItem menu = new MenuItem();
         menu.Header = header;

         // Carico le voci da tabella tassonomia
         foreach (Tassonomiabilanci tassonomia in ListaTassonomia.Where(x => x.Tipo == tipo).OrderBy(x => x.CodiceCompleto))
         {
            Segnalibrivalori segnalibrovalori = new Segnalibrivalori();
            // The code joins the trimmed period and the taxonomy code, so period "P" and code
            // "XYZ" give "P-XYZ", written in the note as "[#P-XYZ#]".
            segnalibrovalori.Segnalibro = periodo.Trim() + "-" + tassonomia.CodiceCompleto;

            // Leggo il valore dal prospetto
            Ceebilanciovalori valorecee = BilancioCorrente.ListaValori.FirstOrDefault(x => x.IdTassonomia == tassonomia.Id);

            // Taxonomy codes with no value in the current balance still get an entry, with a null
            // value, so their markers are left in the text.
            if (valorecee != null)
            {
               // The format drops decimals and puts negatives in brackets: 1234567 becomes
               // "1,234,567" and -1500 becomes "(1,500)", with group separators taken from the
               // current culture. A zero amount gives an empty string, so bridator marker stays in the
               // text.
               if (periodo == "A") segnalibrovalori.Valore = FunzioniNumeriche.ToDecimal(valorecee.Importo).ToString("#,###;(#,###)");
               else segnalibrovalori.Valore = FunzioniNumeriche.ToDecimal(valorecee.ImportoPrecedente).ToString("#,###;(#,###)");
            }

            // Entries are added in the order of the full taxonomy code, within the given type.
            ListaSegnalibriValori.Add(segnalibrovalori);
         }
      }

      /// <summary>
      /// Aggiorno Textbox Riferimento con la struttura del prospetto selezionato
      /// </summary>
      internal void ModificaIntroduzioneNI(int idprospetto)
      {
         // Leggo il prospetto dell'esercizio
         Ceebilancioni ceeprosettoni = BilancioCorrente.ListaProspettiNI.FirstOrDefault(x => x.IdProspetto == idprospetto);

         // Leggo il relativo prospetto PG
         Prospettini prospettoni = ListaProspettiNI.First(x => x.Id == ceeprosettoni.IdProspetto);

         // The header shows the definition's Id (not the schedule number) and its trimmed
         // description; Id.Value throws if the Id is null.
         UCBLNI.txtRigoProfilo.Text = "Introduzione - " + prospettoni.Id.Value.ToString("###0") + "-" + prospettoni.Descrizione.Trim();
         // The letter "I" records which note is being edited; the comment and conformity variants
         // use "C" and "F".
         TipoProspettoNi = "I";

         // Leggo nota dal database
         LeggiNotaNI(ceeprosettoni.Introduzione, "I" + idprospetto.ToString());
      }

      /// <summary>
      /// Same steps as ModificaIntroduzioneNI, but for the comment note: the balance must already
      /// hold a record for idprospetto, or ceeprosettoni is null and reading its fields fails.
      /// </summary>
      internal void ModificaCommentoNI(int idprospetto)
      {
         // Leggo il prospetto dell'esercizio
         Ceebilancioni ceeprosettoni = BilancioCorrente.ListaProspettiNI.FirstOrDefault(x => x.IdProspetto == idprospetto);

         // Leggo il relativo prospetto PG
         Prospettini prospettoni = ListaProspettiNI.First(x => x.Id == ceeprosettoni.IdProspetto);

         UCBLNI.txtRigoProfilo.Text = "Commento - " + prospettoni.Id.Value.ToString("###0") + "-" + prospettoni.Descrizione.Trim();
         TipoProspettoNi = "C";

         // Leggo nota dal database
         LeggiNotaNI(ceeprosettoni.Commento, "C" + idprospetto.ToString());
      }

      /// <summary>
      /// Same steps for the conformity note: the key passed to LeggiNotaNI is "F" followed by the
      /// schedule id, so id 12 gives "F12".
      /// </summary>
      internal void ModificaConformitaNI(int idprospetto)
      {
         // Leggo il prospetto dell'esercizio
         Ceebilancioni ceeprosettoni = BilancioCorrente.ListaProspettiNI.FirstOrDefault(x => x.IdProspetto == idprospetto);

         // Leggo il relativo prospetto PG
         Prospettini prospettoni = ListaProspettiNI.First(x => x.Id == ceeprosettoni.IdProspetto);

         UCBLNI.txtRigoProfilo.Text = "Conformità - " + prospettoni.Id.Value.ToString("###0") + "-" + prospettoni.Descrizione.Trim();
         TipoProspettoNi = "F";

         // Leggo nota dal database
         LeggiNotaNI(ceeprosettoni.Conformita, "F" + idprospetto.ToString());
      }
   }
}
