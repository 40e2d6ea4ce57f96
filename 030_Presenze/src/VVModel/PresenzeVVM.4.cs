using GestioneAnagrafica.Model;
using GestioneAnagrafica.WindowsUtili;
using LibreriaPaghe.DataAccess;
using Microsoft.EntityFrameworkCore;
using Microsoft.Win32;
using Newtonsoft.Json;
using Presenze.DataAccess;
using Presenze.Model;
using System;
using System.IO;
using System.Linq;
using System.Windows;
using static Libreria.GestioneTabelle;
using System.Collections.ObjectModel;
using Libreria;
using System.Xml;
using System.Threading;

namespace Presenze.VVModel
{
    public partial class PresenzeVVM : ZENRELORModel
    {
        private void ScriviTotaliMese(StreamWriter sw, int azienda, int anno, int mese, PresenzeImport presimport)
        {
            int progressivo = 0;
            foreach (PresenzeGestioneCodici pg in presimport.PresenzeCodici)
            {
                progressivo = progressivo + 1;
                // Fixed-width record: prefix, 4-digit company, 3 spaces, 4-digit identifier, 16
                // filler, "2", year and month. Widths must not change because positions are fixed.
                string riga = "AA1" + azienda.ToString("0000") + "   " +
                    presimport.Dipendente.IdentificativoPresenze.Value.ToString("0000") +
                    FunzioniStringhe.PadRight(16) + "2" + anno.ToString("0000") + mese.ToString("00");
                // The progressive numbers lines of one employee from 1. The day total line
                // continues the same count.
                riga = riga + progressivo.ToString("00000000") + FunzioniStringhe.PadRight(pg.CodicePresenza.Codice, 4);
                // pg.Valore.Value throws if a code has no value.
                int ore = (int)pg.Valore.Value;
                int minuti = (int)(FunzioniNumeriche.ToDecimal(pg.Valore) - ore) * 60 / 100;

                // Hours take 3 digits. A value of 1000 or more widens the line and shifts every
                // later field.
                riga = riga + ore.ToString("000") + minuti.ToString("00");
                // Trailing filler: 44 spaces, 37 zeros, 65 spaces.
                riga = riga + FunzioniStringhe.PadRight(44) + FunzioniStringhe.PadRight(37, '0') + FunzioniStringhe.PadRight(65);
                sw.WriteLine(riga);
            }

            // The day total is written as one extra line after the codes, and only when it is not
            // zero.
            if (presimport.PresenzaDettaglio.Valore != 0)
            {
                progressivo = progressivo + 1;
                string riga = "AA1" + azienda.ToString("0000") + "   " + 
                    presimport.Dipendente.IdentificativoPresenze.Value.ToString("0000")+ 
                    FunzioniStringhe.PadRight(16) + "2" + anno.ToString("0000") + mese.ToString("00");
                riga = riga + progressivo.ToString("00000000") + "OL  ";
                int ore = (int)presimport.PresenzaDettaglio.Valore;
                int minuti = (int)(FunzioniNumeriche.ToDecimal(presimport.PresenzaDettaglio.Valore) - ore) * 60 / 100;

                riga = riga + ore.ToString("000") + minuti.ToString("00");
                riga = riga + FunzioniStringhe.PadRight(44) + FunzioniStringhe.PadRight(37, '0') + FunzioniStringhe.PadRight(65);
                sw.WriteLine(riga);
            }
        }

        public void ImportaPresenzeAltri()
        {

            if (TipoImportCorrente.Codice == "COM")
            {
                // Reset on every run so an earlier Yes does not carry over. Cancel aborts before
                // any import starts.
                swAzzeraImport = false;
                var risposta = MessageBox.Show("Azzero eventuali dati precedenti?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNoCancel, MessageBoxImage.Question, MessageBoxResult.No);
                if (risposta == MessageBoxResult.Cancel)
                    return;
                if (risposta == MessageBoxResult.Yes)
                    swAzzeraImport = true;

            }
            if (TipoImportCorrente.Codice != "CP")
            {
                // Every type other than CP runs on a separate thread. Only CP uses the file dialog
                // and the message boxes on the calling thread.
                Thread t = new Thread(()=>ImportaPresenzeAltriThread());
                t.Start();
            }
            else
            {
               
                OpenFileDialog openFileDialog1 = new OpenFileDialog();
                string primariga = string.Empty;
                ErroriAcquisizione = string.Empty;

                openFileDialog1 = new OpenFileDialog();
                openFileDialog1.DefaultExt = "*.TXT";
                openFileDialog1.Filter = "All documents (.)|*.*";
                if (openFileDialog1.ShowDialog() == false)
                    return;

                if (!File.Exists(openFileDialog1.FileName))
                    return;
                ListaDipendenti = provider.GetCaricaDipendenti((short)AziendaCorrente.Id, DataInizioMese, DataFineMese);
                bool swstop = false;
                // The translation table is a JSON file on the shared server folder, common to all
                // users. It is read fully before the import and rewritten whole afterwards.
                string path = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\data\trascodifica.json";
                ObservableCollection<trascodifica> ltrascodifiche = new ObservableCollection<trascodifica>();
                // This read is outside the try, so a missing or unreadable table file raises to
                // the caller instead of showing a message.
                using (StreamReader r = new StreamReader(path))
                {
                    string json = r.ReadToEnd();
                    ltrascodifiche = JsonConvert.DeserializeObject<ObservableCollection<trascodifica>>(json);
                }
                bool swaggiorna = false;

                try
                {

                    int identificativo;
                    DateTime giornocorrente;
                    primariga = string.Empty;
                    using (StreamReader r = new StreamReader(openFileDialog1.FileName))
                    {
                        // Only the header line is read here to check the period and company before
                        // anything is parsed. The file is then reopened from the start.
                        primariga = r.ReadLine();
                    }
                    int azienda = Convert.ToInt32(primariga.Substring(3, 4));
                    int anno = Convert.ToInt32(primariga.Substring(31, 4));
                    int mese = Convert.ToInt32(primariga.Substring(35, 2));

                    // The period is checked before the company, so a file from another month
                    // reports the period even when the company differs too.
                    if (anno != AnnoCorrente || mese != MeseCorrente)
                    {
                        MessageBox.Show("Controllare se il file corrisponde al mese corrente", InfoGlobali.TitoloMessaggio);
                        return;
                    }
                    if (azienda != AziendaCorrente.Codice)
                    {
                        MessageBox.Show("Controllare se il file corrisponde all'azienda corrente", InfoGlobali.TitoloMessaggio);
                        return;
                    }
                    var wListaDipendenti = ListaDipendenti;
                    ObservableCollection<PresenzeImport> lPresenze = new ObservableCollection<PresenzeImport>();
                    decimal importo = 0;
                    string codicepresenza = string.Empty;
                    using (StreamReader r = new StreamReader(openFileDialog1.FileName))
                    {
                        
                        while (r.Peek() >= 0)
                        {

                            primariga = r.ReadLine();
                            RigaStato = primariga;

                            // Header and detail rows share the company field at offset 3, but the
                            // date sits at different offsets: 31/35 in the header and 37/41/43
                            // here. A row with any zero date part is skipped, so it never reaches
                            // the DateTime constructor.
                            if (primariga.Substring(30, 1) == "1")// solo presenze
                            {
                                azienda = Convert.ToInt32(primariga.Substring(3, 4));
                                identificativo = Convert.ToInt32(primariga.Substring(10, 4));
                                anno = Convert.ToInt32(primariga.Substring(37, 4));
                                mese = Convert.ToInt32(primariga.Substring(41, 2));
                                int giorno = Convert.ToInt32(primariga.Substring(43, 2));
                                if (azienda != 0 && giorno != 0 && mese != 0 && anno != 0)
                                {

                                    decimal minuti = 0;
                                    decimal oretotali = 0;
                                    giornocorrente = new DateTime(anno, mese, giorno);
                                    // Values are kept as hours plus the two trailing digits
                                    // divided by 100. For example, "008" and "30" become 8.30, not
                                    // 8.5 hours.
                                    minuti = Convert.ToDecimal(primariga.Substring(82, 3)) + ((Convert.ToDecimal(primariga.Substring(85, 2))) / 100);
                                    oretotali = Convert.ToDecimal(primariga.Substring(77, 3)) + ((Convert.ToDecimal(primariga.Substring(80, 2))) / 100);

                                    // Picks the first hiring whose end date is on or after the
                                    // day. Rows for unknown identifiers or ended relations are
                                    // silently dropped.
                                    var dipendente = wListaDipendenti.FirstOrDefault(z => z.ProgressivoAssunzione == identificativo && z.DataFine >= giornocorrente);

                                    if (dipendente != null)
                                    {
                                        // filtro l'oggetto per il dipendente  e la data. 

                                        var presenza = lPresenze.FirstOrDefault(z => z.PresenzaDettaglio.IdRapportiLavoro == dipendente.IdRapporto && z.PresenzaDettaglio.Data == giornocorrente);

                                        // Only the first row for a given employee and day creates
                                        // the record and sets bridator total. Later rows for the same
                                        // day only append codes, so their totals are ignored.
                                        if (presenza == null)
                                        {
                                            // lo creo se non esiste;
                                            presenza = new PresenzeImport();
                                            presenza.Dipendente = new Model.Dipendenti();
                                            presenza.Dipendente.IdRapporto = dipendente.IdRapporto;
                                            presenza.Dipendente.DataInizio = dipendente.DataInizio;
                                            presenza.Dipendente.DataFine = dipendente.DataFine;
                                            presenza.PresenzaDettaglio = new Model.Presenze();
                                            presenza.PresenzaDettaglio.IdRapportiLavoro = presenza.Dipendente.IdRapporto;
                                            presenza.PresenzaDettaglio.Data = giornocorrente;

                                            presenza.PresenzeCodici = new ObservableCollection<PresenzeGestioneCodici>();

                                            presenza.PresenzaDettaglio.Valore = minuti;

                                            lPresenze.Add(presenza);
                                        }


                                        //carico il dettaglio
                                        int right = 87;
                                        // Up to six code slots of 9 characters start at offset 87.
                                        // Each slot holds a 4-character code, 3 digits of hours
                                        // and 2 of hundredths. For example, right = 87 reads the
                                        // code from 87–90, hours from 91–93 and hundredths from
                                        // 94–95. The last slot starts at 132, so rows must be at
                                        // least 141 characters long.
                                        while (right <= 132)                                            
                                        {
                                            codicepresenza = primariga.Substring(right, 4).Trim();
                                            if (!string.IsNullOrEmpty(codicepresenza))
                                            {
                                                
                                                    // Matching ignores case. A code with no translation
                                                    // entry is used unchanged. An entry with an empty
                                                    // VOCEINP makes the user choose a mapping.
                                                    var wTrans = ltrascodifiche.FirstOrDefault(x => x.VOCEOUT.ToUpper() == codicepresenza.ToUpper());
                                                    if (wTrans != null)
                                                    {
                                                        if (!string.IsNullOrEmpty(wTrans.VOCEINP))
                                                            codicepresenza = wTrans.VOCEINP;
                                                        else
                                                        {
                                                            var prov = new WPFAggiungiCodicePresenzaZENRELOR(ListaPresenzecodici);
                                                            prov.Title = prov.Title + " " + codicepresenza + " " + wTrans.DESCRIZIONE;
                                                            prov.ShowDialog();
                                                            // Cancelling stops the whole import. The break only
                                                            // leaves the slot loop, and swstop then ends the row
                                                            // loop below. Records gathered so far are still
                                                            // saved.
                                                            if (prov.DialogResult != true)
                                                            {
                                                                swstop = true; break;
                                                            }

                                                            if (!string.IsNullOrEmpty(prov.CodicePresenza))
                                                            {
                                                                // This finds the same entry as wTrans. The chosen
                                                                // code is stored on it so later rows reuse it
                                                                // without asking again.
                                                                wTrans = ltrascodifiche.FirstOrDefault(x => x.VOCEOUT.ToUpper() == codicepresenza.ToUpper());
                                                                wTrans.VOCEINP = prov.CodicePresenza;
                                                                codicepresenza = prov.CodicePresenza;
                                                                swaggiorna = true;
                                                            }
                                                        }

                                                    }
                                                    // Same hhh + nn/100 encoding as the day total. For
                                                    // example, "004" and "15" give 4.15.
                                                    importo = (decimal)(Convert.ToDecimal(primariga.Substring(right + 4, 3)) + ((Convert.ToDecimal(primariga.Substring(right + 7, 2)) / 100)));
                                                // Codes not found in ListaPresenzecodici, including
                                                // unmapped ones, are dropped without notice.
                                                var wpresenzecodice = ListaPresenzecodici.FirstOrDefault(z => z.Codice == codicepresenza.Trim());
                                                
                                                if (wpresenzecodice != null)
                                                {
                                                    PresenzeGestioneCodici pg = new PresenzeGestioneCodici();
                                                    pg.CodicePresenza = wpresenzecodice;
                                                    pg.Valore = importo;
                                                    presenza.PresenzeCodici.Add(pg);
                                                }         
                                            }
                                            right += 9;
                                        }
                                    }
                                }
                            }
                            if (swstop)
                            {
                                break;
                            }
                        }
                         
                    }
                    
                    if (lPresenze.Count > 0)
                    {
                        provider.AggiornaPresenzeImport(lPresenze);
                        MessageBox.Show("Fine acquisizione presenze", InfoGlobali.TitoloMessaggio);
                    }

                }
                catch (Exception ex)
                {
                    MessageBox.Show(ex.Message.ToString(), InfoGlobali.TitoloMessaggio);
                }
                // This runs outside the try, so mappings chosen by the user are written back to
                // the shared file even if the import failed or was cancelled.
                if (swaggiorna)
                {
                    string jsonss = JsonConvert.SerializeObject(ltrascodifiche, Newtonsoft.Json.Formatting.Indented);
                    using (StreamWriter r = new StreamWriter(path))
                    {
                        r.AutoFlush = true;
                        r.Write(jsonss);
                    }

                }

            }
        }

    }
}
