/*
 * Builds the balance-sheet spreadsheet and manages the profiles of schedules shown in a tree.
 * Stampa copies an embedded template for the balance type and year to a temporary file. IntestaXLS
 * writes company data and period dates into named cells, and corpoXLS writes each balance value
 * into cells named after its taxonomy code. The workbook is then saved to the company archive, the
 * temporary copy is deleted and the saved file is opened. The profile methods edit ProfiloNi and
 * its schedule rows through the provider, and they rebuild the tree through CaricaTreeViewProfilo,
 * treenodiprofilo and CreaUCProspetto.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Windows;
using System.Windows.Controls;
using BilancioCEE.DataAccess;
using BilancioCEE.Model;
using Controlli;
using Libreria;

namespace BilancioCEE.VVModel
{
    public partial class BilancioCEEVVM : INotifyPropertyChanged
    {
        #region Stampa
        internal void Stampa()
        {
            // Years not listed in the switch keep the "2014" model. 2016 has bridator own model, and
            // 2017 to 2024 share the "2017" one.
            string codicemodello = "2014";
            switch (this.Esercizio)
            {
                case 2016:
                    codicemodello = "2016";
                    break;
                case 2014:
                case 2015:
                    codicemodello = "2014";
                    break;
                case 2017:
                case 2018:
                case 2019:
                case 2020:
                case 2021:
                case 2022:
                case 2023:
                case 2024:
                    codicemodello = "2017";
                    break;
            }

            Assembly assembly = GetType().Assembly;
            // The resource name joins the trimmed balance type and the model year. For example,
            // type "CEEA " with Esercizio 2019 gives "BilancioCEE.Modelli.CEEA2017.XLS". The
            // resource must exist, because the stream's length is read without a null check.
            Stream stream = assembly.GetManifestResourceStream("BilancioCEE.Modelli." + this.TipoBilancio.Trim() + codicemodello + ".XLS");
            // Archive folder per company, with the code padded to four digits: code 42 gives
            // "\\server\share\Telematici\Bilanci\Azienda0042\". It is created on first use.
            string patharchivio = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\Telematici\\Bilanci\\Azienda" + this.AziendaCorrente.Codice.ToString("0000") + "\\";
            if (!Directory.Exists(patharchivio))
            {
                Directory.CreateDirectory(patharchivio);
            }

            string pathtemp = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\DNRCOPIETEMP\\";
            if (!Directory.Exists(pathtemp))
            {
                Directory.CreateDirectory(pathtemp);
            }

            // The temporary name is the tax code, a dash and the four-digit year, so printing the
            // same company and year twice reuses and overwrites the same temporary file.
            string nomefiletemp = this.AziendaCorrente.Anagrafica.CodiceFiscale + "-" + this.Esercizio.ToString("0000");
            string filetemp = pathtemp + nomefiletemp + ".XLS";

            // The embedded template is copied to a real file because the worksheet helper opens
            // bridator workbook from a path.
            int length = (int)stream.Length;
            byte[] bytesModello = new byte[length];
            stream.Read(bytesModello, 0, length);
            FileStream fileModello = new FileStream(filetemp, FileMode.Create);
            fileModello.Write(bytesModello, 0, length);
            fileModello.Flush();
            fileModello.Close();

            // Everything from here on writes to the temporary copy, never to the embedded
            // template.
            FunzioniExcel xlWorkSheet = new FunzioniExcel(filetemp);

            // The header is written before the body, but the two write disjoint named cells, so
            // their order does not change the content.
            this. IntestaXLS(xlWorkSheet);
            this.corpoXLS(xlWorkSheet);

            // The file is saved only when a target path comes back. A null result skips the save,
            // and the worksheet is still closed and the temporary copy removed.
            string filesalvare = Varie.SalvaFile(patharchivio, nomefiletemp, "xls");
            if (filesalvare != null)
            {
                xlWorkSheet.SaveAs(filesalvare);
            }

            // The worksheet is closed before its source file is deleted. It was opened from that
            // path, so deleting the file first could find it still in use.
            xlWorkSheet.Close();
            FileInfo fileinfoTEMP = new FileInfo(filetemp);
            fileinfoTEMP.Delete();

            Varie.ProcessStart(filesalvare);
        }

        /// <summary>
        /// Fills the header cells from AziendaCorrente and AttivitaCorrente. Optional text fields
        /// write an empty string or "NO" rather than leaving template content in place.
        /// </summary>
        private void IntestaXLS(FunzioniExcel xlWorkSheet)
        {
            string descrizioneformagiuridica = string.Empty;
            // FormaGiuridica holds a numeric Id as text. Convert.ToInt32 throws if it is not a
            // number, and an Id not found in ListaFormaGiuridica leaves the description empty.
            if (!string.IsNullOrEmpty(this.AziendaCorrente.FormaGiuridica))
            {
                if (this.ListaFormaGiuridica.FirstOrDefault(x => x.Id == Convert.ToInt32(this.AziendaCorrente.FormaGiuridica)) != null)
                {
                    descrizioneformagiuridica = this.ListaFormaGiuridica.First(x => x.Id == Convert.ToInt32(this.AziendaCorrente.FormaGiuridica)).Descrizione;
                }
            }

            this.ScriviCella("ragsoc", xlWorkSheet, this.AziendaCorrente.Anagrafica.RagionprineVane.Trim());
            this.ScriviCella("indirizzo", xlWorkSheet, this.AziendaCorrente.Anagrafica.IndirizzoLegaleCompleto.Trim() + " " + this.AziendaCorrente.Anagrafica.DescrizioneComuneLegale.Trim());
            // The capital is written only when it is non-zero. The decimal text has commas swapped
            // for dots, so "10000,50" becomes "10000.50" whatever the culture's separator is.
            if (!this.AziendaCorrente.CapitalprineVane.IsNullOrZero())
            {
                this.ScriviCella("capitalprinevane", xlWorkSheet, this.AziendaCorrente.CapitalprineVane.ToDecimal().ToString().Trim().Replace(",", "."));
            }

            // A null flag for paid-up capital counts as false and writes "NO".
            if (this.AziendaCorrente.CapitalprineVaneVersato.GetValueOrDefault())
            {
                this.ScriviCella("capitalprinevaneiv", xlWorkSheet, "SI");
            }
            else
            {
                this.ScriviCella("capitalprinevaneiv", xlWorkSheet, "NO");
            }

            if (string.IsNullOrEmpty(this.AziendaCorrente.CameraCommercio))
            {
                this.ScriviCella("cciaa", xlWorkSheet, string.Empty);
            }
            else
            {
                this.ScriviCella("cciaa", xlWorkSheet, this.AziendaCorrente.CameraCommercio.Trim());
            }

            this.ScriviCella("partitaiva", xlWorkSheet, this.AziendaCorrente.Anagrafica.PartitaIva.Trim());
            this.ScriviCella("codicefiscale", xlWorkSheet, this.AziendaCorrente.Anagrafica.CodiceFiscale.Trim());

            if (string.IsNullOrEmpty(this.AziendaCorrente.NumeroIscrizioneRegistro))
            {
                this.ScriviCella("rea", xlWorkSheet, string.Empty);
            }
            else
            {
                this.ScriviCella("rea", xlWorkSheet, this.AziendaCorrente.NumeroIscrizioneRegistro.Trim());
            }

            if (string.IsNullOrEmpty(descrizioneformagiuridica))
            {
                this.ScriviCella("formagiuridica", xlWorkSheet, string.Empty);
            }
            else
            {
                this.ScriviCella("formagiuridica", xlWorkSheet, descrizioneformagiuridica.Trim());
            }

            // From 2024 on, the activity code written to the "ateco2007" cell comes from
            // Atecofin2025. Earlier years use Atecofin2007.
            if (this.Esercizio >= 2024)
            {
                this.ScriviCella("ateco2007", xlWorkSheet, this.AttivitaCorrente.Atecofin2025.Trim());
            }
            else
            {
                this.ScriviCella("ateco2007", xlWorkSheet, this.AttivitaCorrente.Atecofin2007.Trim());
            }

            // The group, cooperative, liquidation, sole-shareholder and direction-and-coordination
            // cells are written only for the CEEA and MICRO types. Other types leave those
            // template cells untouched.
            if (this.TipoBilancio == "CEEA" || this.TipoBilancio == "MICRO")
            {
                // The group name and country cells are cleared first, so a company without a
                // parent group, or whose group has no country, gets empty cells.
                this.ScriviCella("nomegruppo", xlWorkSheet, string.Empty);
                this.ScriviCella("paesegruppo", xlWorkSheet, string.Empty);
                if (string.IsNullOrEmpty(this.AziendaCorrente.CapoGruppoNome))
                {
                    this.ScriviCella("gruppo", xlWorkSheet, "NO");
                }
                else
                {
                    this.ScriviCella("gruppo", xlWorkSheet, "SI");
                    this.ScriviCella("nomegruppo", xlWorkSheet, this.AziendaCorrente.CapoGruppoNome.Trim());
                    if (!string.IsNullOrEmpty(this.AziendaCorrente.CapoGruppoPaese))
                    {
                        this.ScriviCella("paesegruppo", xlWorkSheet, this.AziendaCorrente.CapoGruppoPaese.Trim());
                    }
                }

                // The cooperative register cell is written only when a number exists. Otherwise it
                // keeps whatever the template holds.
                if (!string.IsNullOrEmpty(this.AziendaCorrente.CoopNumeroIscrizione))
                {
                    this.ScriviCella("cooperative", xlWorkSheet, this.AziendaCorrente.CoopNumeroIscrizione.Trim());
                }

                // Only status 6 writes "SI". A null status counts as 0 and writes "NO".
                if (this.AziendaCorrente.StatoSocieta.GetValueOrDefault() == 6)
                {
                    this.ScriviCella("Societainliquidazione", xlWorkSheet, "SI");
                }
                else
                {
                    this.ScriviCella("Societainliquidazione", xlWorkSheet, "NO");
                }

                if (this.AziendaCorrente.swSocioUnico.GetValueOrDefault())
                {
                    this.ScriviCella("Societaconsociounico", xlWorkSheet, "SI");
                }
                else
                {
                    this.ScriviCella("Societaconsociounico", xlWorkSheet, "NO");
                }

                // For 2014 and 2015 the controlling entity's name goes into the yes/no cell
                // itself. For 2016 to 2024 that cell gets "SI" or "NO" and the name goes into a
                // separate cell. Any other year writes neither.
                switch (this.Esercizio)
                {
                    case 2014:
                    case 2015:
                        if (string.IsNullOrEmpty(this.AziendaCorrente.SocietaAttivitaDirezioneCoordinamento))
                        {
                            this.ScriviCella("Societasottopostaadaltruiattivitadidirezioneecoordinamento", xlWorkSheet, "NO");
                        }
                        else
                        {
                            this.ScriviCella("Societasottopostaadaltruiattivitadidirezioneecoordinamento", xlWorkSheet, this.AziendaCorrente.SocietaAttivitaDirezioneCoordinamento.Trim());
                        }

                        break;
                    case 2016:
                    case 2017:
                    case 2018:
                    case 2019:
                    case 2020:
                    case 2021:
                    case 2022:
                    case 2023:
                    case 2024:
                        if (string.IsNullOrEmpty(this.AziendaCorrente.SocietaAttivitaDirezioneCoordinamento))
                        {
                            this.ScriviCella("Societasottopostaadaltruiattivitadidirezioneecoordinamento", xlWorkSheet, "NO");
                            this.ScriviCella("DenominazioneSocietasEnteesercitaattivitadidirezioneecoordinamento", xlWorkSheet, string.Empty);
                        }
                        else
                        {
                            this.ScriviCella("Societasottopostaadaltruiattivitadidirezioneecoordinamento", xlWorkSheet, "SI");
                            this.ScriviCella("DenominazioneSocietasEnteesercitaattivitadidirezioneecoordinamento", xlWorkSheet, this.AziendaCorrente.SocietaAttivitaDirezioneCoordinamento.Trim());
                        }

                        break;
                }
            }

            // Period-end dates are 31 December of the current and the previous year, formatted
            // with the current culture's short date. For example, 2019 under an Italian culture
            // gives "AL 31/12/2019" and "31/12/2018".
            this.ScriviCella("datafincor", xlWorkSheet, "AL " + new DateTime(this.Esercizio, 12, 31).ToShortDateString());
            this.ScriviCella("DATAFINCOR1", xlWorkSheet, new DateTime(this.Esercizio, 12, 31).ToShortDateString());
            this.ScriviCella("DATAFINCOR2", xlWorkSheet, new DateTime(this.Esercizio, 12, 31).ToShortDateString());
            this.ScriviCella("DATAFINCOR4", xlWorkSheet, new DateTime(this.Esercizio, 12, 31).ToShortDateString());
            this.ScriviCella("DATAFINPRE1", xlWorkSheet, new DateTime(this.Esercizio - 1, 12, 31).ToShortDateString());
            this.ScriviCella("DATAFINPRE2", xlWorkSheet, new DateTime(this.Esercizio - 1, 12, 31).ToShortDateString());
            this.ScriviCella("DATAFINPRE4", xlWorkSheet, new DateTime(this.Esercizio - 1, 12, 31).ToShortDateString());

            // Only the 2014 model has the third pair of date cells, so they are written only for
            // 2014 and 2015.
            switch (this.Esercizio)
            {
                case 2014:
                case 2015:
                    this.ScriviCella("DATAFINCOR3", xlWorkSheet, new DateTime(this.Esercizio, 12, 31).ToShortDateString());
                    this.ScriviCella("DATAFINPRE3", xlWorkSheet, new DateTime(this.Esercizio - 1, 12, 31).ToShortDateString());
                    break;
            }

            this.ScriviCella("localita", xlWorkSheet, this.AziendaCorrente.Anagrafica.DescrizioneComuneLegale.Trim());
        }

        /// <summary>
        /// Writes the previous-year and current-year amount of each balance value. Values whose
        /// taxonomy is missing, has a null code, equals the bare balance type or has no XBRL tag
        /// for the year are skipped.
        /// </summary>
        private void corpoXLS(FunzioniExcel xlWorkSheet)
        {
            foreach (Ceebilanciovalori item in this.BilancioCorrente.ListaValori)
            {
                Tassonomiabilanci tasso = this.ListaTassonomia.FirstOrDefault(x => x.Id == item.IdTassonomia);
                if (tasso != null)
                {
                    if (tasso.CodiceCompleto != null)
                    {
                        if (tasso.CodiceCompleto != this.TipoBilancio)
                        {
                            // First throws when the taxonomy has no row for Esercizio, so every
                            // taxonomy used by the balance needs a row for the year being printed.
                            Tassonomiabilanciesercizi rigo = this.ListaTassonomieEsercizi.First(x => x.IdTassonomia == tasso.Id && x.Anno == this.Esercizio);

                            if (!string.IsNullOrEmpty(rigo.TassonomiaXblr))
                            {
                                if (!string.IsNullOrEmpty(rigo.Balance))
                                {
                                    // This uppercases Balance on the shared row in
                                    // ListaTassonomieEsercizi itself, not on a copy.
                                    rigo.Balance = rigo.Balance.ToUpper();
                                }

                                // The cell name is the taxonomy code with the balance type prefix
                                // removed, plus a suffix: "CEEAxyz" with type "CEEA" gives "xyz_P"
                                // here and "xyz_A" below. Substring throws if the code is shorter
                                // than the type.
                                string codicetassonomia = tasso.CodiceCompleto.Substring(this.TipoBilancio.Length);
                                codicetassonomia += "_P";
                                this.ScriviImportoXls(xlWorkSheet, FunzioniNumeriche.ToDecimal(item.ImportoPrecedente), rigo.Balance, rigo.Peso, codicetassonomia);

                                codicetassonomia = tasso.CodiceCompleto.Substring(this.TipoBilancio.Length);
                                codicetassonomia += "_A";
                                this.ScriviImportoXls(xlWorkSheet, FunzioniNumeriche.ToDecimal(item.Importo), rigo.Balance, rigo.Peso, codicetassonomia);
                            }
                        }
                    }
                }
            }
        }
        
        /// <summary>
        /// Only the amount and the cell name are used to write the cell.
        /// </summary>
        private void ScriviImportoXls(FunzioniExcel xlWorkSheet, decimal importo, string balance, int? peso, string codicetassonomia)
        {
            // Amounts are rounded to whole units, grouped with the culture's separator, and
            // negatives are shown in parentheses without a minus. For example, -1500 gives
            // "(1.500)" under an Italian culture. Zero formats to an empty string, so a zero
            // amount leaves the cell blank.
            this.ScriviCella(codicetassonomia, xlWorkSheet, importo.ToString("#,###;(#,###)"));
        }

        private void ScriviCella(string cella, FunzioniExcel foglio, object valore)
        {
            foglio.ScriviCella(cella, valore);
        }
        #endregion Stampa

        #region Profili
        /// <summary>
        /// Decides whether the profile can be saved. As a side effect it stores the same result in
        /// swAttivaTastiProfilo, so that flag follows the last time this check was evaluated.
        /// </summary>
        private bool AbilitaAggiornaProfiloCommand()
        {
            bool returnValue = false;
            if (this.ProfiloNi != null)
            {
                returnValue = this.ProfiloNi.IsValid;

                // An empty code disables saving even when the profile reports itself valid.
                if (string.IsNullOrEmpty(this.ProfiloNi.Codice))
                {
                    returnValue = false;
                }
                else
                {
                    // A profile code must be unique within bridator fiscal year, compared without
                    // regard to case. The profile being edited is excluded by Id, so saving it
                    // unchanged stays allowed.
                    if (this.ListaProfiliNi.Where(x => x.Codice.ToUpper() == this.ProfiloNi.Codice.ToUpper() && x.Esercizio == this.ProfiloNi.Esercizio && x.Id != this.ProfiloNi.Id).Count() != 0)
                    {
                        returnValue = false;
                    }
                }
            }

            this.swAttivaTastiProfilo = returnValue;
            return returnValue;
        }

        private bool AbilitaCancellaProfiloCommand()
        {
            // An Id of 0 marks a profile that has never been saved, so there is nothing to delete
            // yet.
            if (this.ProfiloNi == null || this.ProfiloNi.Id == 0)
            {
                return false;
            }
            else
            {
                return true;
            }
        }

        public void AggiungiProfilo()
        {
            // The new profile takes the current year and has an empty schedule list. Its rows are
            // created only after the first save in AggiornaProfilo.
            this.ProfiloNi = new Profilini();
            this.ProfiloNi.ListaProspetti = new ObservableCollection<Profiliniprospetti>();
            this.ProfiloNi.Esercizio = this.Esercizio;
            this.swProfilo = true;

            // The tree is cleared rather than rebuilt, because the profile has no schedule rows
            // yet.
            this.UCBLPR.treeProfiloNiProspetti.Items.Clear();
            this.UCBLPR.txtEsercizio.Focus();
        }

        public void ModificaProfilo(Profilini profilo)
        {
            // The edit works on copies of the profile and bridator schedules, so the list entry stays
            // unchanged until it is saved.
            this.ProfiloNi = new Profilini();
            GestioneDB.CopiaProprieta<Profilini, Profilini>(profilo, this.ProfiloNi);
            this.ProfiloNi.ListaProspetti = new ObservableCollection<Profiliniprospetti>();
            foreach (Profiliniprospetti prospetto in profilo.ListaProspetti)
            {
                Profiliniprospetti nuovoprospetto = new Profiliniprospetti();
                GestioneDB.CopiaProprieta<Profiliniprospetti, Profiliniprospetti>(prospetto, nuovoprospetto);
                this.ProfiloNi.ListaProspetti.Add(nuovoprospetto);
            }

            // Any schedule of the profile's type that exists in its year but has no row in the
            // profile gets one now. A schedule with no parent in that year starts as required.
            foreach (Prospettini item in this.ListaProspettiNI.Where(x => x.TipoBilancio == this.ProfiloNi.TipoBilancioCEE))
            {
                Prospettiniesercizio prospettoesercizio = item.ListaProspettiEsercizio.FirstOrDefault(x => x.Esercizio == this.ProfiloNi.Esercizio);
                if (prospettoesercizio != null)
                {
                    if (this.ProfiloNi.ListaProspetti.FirstOrDefault(x => x.IdProspetto == item.Id) == null)
                    {
                        Profiliniprospetti nuovo = new Profiliniprospetti();
                        nuovo.IdProfiloNi = this.ProfiloNi.Id;
                        nuovo.IdProspetto = item.Id.Value;
                        if (prospettoesercizio.IdParent == null)
                        {
                            nuovo.swRichiesto = true;
                        }

                        this.ProfiloNi.ListaProspetti.Add(nuovo);
                        // Each added row is saved at once through the provider, before the profile
                        // itself is saved again.
                        this.provider.AggiornaProfiloNiProspetto(nuovo);
                    }
                }
            }

            this.swProfilo = true;
            this.CaricaTreeViewProfilo(this.UCBLPR.treeProfiloNiProspetti);
        }

        public void AggiornaProfilo()
        {
            bool nuovoprofilo = false;
            // The Id is checked before the save because the new rows below take ProfiloNi.Id after
            // the save, so they rely on the save having assigned it.
            if (this.ProfiloNi.Id == 0)
            {
                nuovoprofilo = true;
            }

            this.provider.AggiornaProfilo(this.ProfiloNi);

            if (nuovoprofilo)
            {
                // A new profile gets one row for every schedule of bridator type that exists in bridator
                // year, with none marked required.
                foreach (Prospettini item in this.ListaProspettiNI.Where(x => x.TipoBilancio == this.ProfiloNi.TipoBilancioCEE))
                {
                    Prospettiniesercizio prospettoesercizio = item.ListaProspettiEsercizio.FirstOrDefault(x => x.Esercizio == this.ProfiloNi.Esercizio);
                    if (prospettoesercizio != null)
                    {
                        Profiliniprospetti nuovo = new Profiliniprospetti();
                        nuovo.IdProfiloNi = this.ProfiloNi.Id;
                        nuovo.IdProspetto = item.Id.Value;
                        this.ProfiloNi.ListaProspetti.Add(nuovo);
                        this.provider.AggiornaProfiloNiProspetto(nuovo);
                    }
                }

                // The tree is rebuilt only for a new profile, because only then were rows added.
                // An existing profile's tree was already built by ModificaProfilo.
                this.CaricaTreeViewProfilo(this.UCBLPR.treeProfiloNiProspetti);
            }

            // Reloading the list replaces ListaProfiliNi with the stored profiles, so the
            // duplicate-code check sees the saved data.
            this.ListaProfiliNi = this.provider.LeggiProfiliNI();
        }

        public void CancellaProfilo()
        {
            // The dialog defaults to No, and answering No leaves the profile and the tree
            // untouched.
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
            {
                return;
            }

            this.provider.CancellaProfilo(this.ProfiloNi);
            this.ListaProfiliNi = this.provider.LeggiProfiliNI();
            this.swProfilo = false;
            this.ProfiloNi = null;
            this.UCBLPR.treeProfiloNiProspetti.Items.Clear();
        }

        /// <summary>
        /// Rebuilds the tree of the profile's schedules. swCaricoProspetti is false while the nodes
        /// are being created and is set back to true once the tree is complete.
        /// </summary>
        public void CaricaTreeViewProfilo(Controlli.TreeView TreeTassonomiani)
        {
            this.swCaricoProspetti = false;
            TreeTassonomiani.Items.Clear();

            // TIPO BILANCIO CEE AGGIORNATO AL PROFILO
            foreach (Prospettini item in this.ListaProspettiNI.Where(x => x.TipoBilancio == this.ProfiloNi.TipoBilancioCEE))
            {
                if (item.ListaProspettiEsercizio.FirstOrDefault(x => x.Esercizio == this.ProfiloNi.Esercizio) != null)
                {
                    Prospettiniesercizio rigo = item.ListaProspettiEsercizio.First(x => x.Esercizio == this.ProfiloNi.Esercizio);
                    item.IdParent = rigo.IdParent;
                    item.Ordine = rigo.Ordine;
                }
            }

            // Roots are schedules of the profile's type with no parent, sorted by Ordine. A
            // schedule without a row in the profile is skipped with its whole subtree.
            IOrderedEnumerable<Prospettini> nodi = this.ListaProspettiNI.Where(x => !x.IdParent.HasValue && x.TipoBilancio == this.ProfiloNi.TipoBilancioCEE).OrderBy(o => o.Ordine);
            foreach (Prospettini item in nodi)
            {
                Profiliniprospetti rigoprofilo = this.ProfiloNi.ListaProspetti.FirstOrDefault(x => x.IdProspetto == item.Id);
                if (rigoprofilo == null)
                {
                    continue;
                }

                TreeViewItem nodo = new TreeViewItem();
                nodo.Name = "Tree" + item.Id.ToString();
                nodo.Header = this.CreaUCProspetto(rigoprofilo, item);
                nodo.IsExpanded = true;
                nodo.Tag = item;

                // A null header means the schedule has nothing to show for the year, so the node
                // and bridator children are not added.
                if (nodo.Header != null)
                {
                    this.treenodiprofilo(nodo, item.Id.Value);
                    TreeTassonomiani.Items.Add(nodo);
                }
            }

            this.swCaricoProspetti = true;
        }

        /// <summary>
        /// Builds the header control for one schedule. It returns null when the schedule has no row
        /// for the profile's year or when every section is hidden.
        /// </summary>
        private object CreaUCProspetto(Profiliniprospetti prospettoprofilo, Prospettini item)
        {
            UCBilancioCEEProfiliRigoProspetto rigoprospetto = new UCBilancioCEEProfiliRigoProspetto(this);
            rigoprospetto.cbxRichiesto.IsChecked = prospettoprofilo.swRichiesto;
            rigoprospetto.cbxRichiesto.Tag = prospettoprofilo.Id.ToString();
            // The tooltip is the schedule Id and description, such as "12-Description". The short
            // description, when present, becomes the checkbox text.
            rigoprospetto.cbxRichiesto.ToolTip = item.Id.ToString() + "-" + item.Descrizione.Trim();

            if (!string.IsNullOrEmpty(item.DescrizioneBreve))
            {
                rigoprospetto.cbxRichiesto.Content = item.DescrizioneBreve.Trim();
            }

            // SE NON TROVO IL PROSPETTO PER L'ESERCIZIO RISTORNO NULL
            Prospettiniesercizio prospettoesercizio = item.ListaProspettiEsercizio.FirstOrDefault(x => x.Esercizio == this.ProfiloNi.Esercizio);
            if (prospettoesercizio != null)
            {
                if (prospettoesercizio.swIntroduzione == false)
                {
                    // Grid rows 2 to 5 hold the introduction, movements, comment and conformity
                    // sections. Each section absent for the year collapses its row and takes 22
                    // off the control's height.
                    rigoprospetto.grdRigoProspetto.RowDefinitions[2].Height = new GridLength(0);
                    rigoprospetto.Height -= 22;
                }
                else
                {
                    // When a schedule is not required, bridator section buttons are disabled. The Tag
                    // carries the profile-schedule Id for the button handlers.
                    if (prospettoprofilo.swRichiesto == false)
                    {
                        rigoprospetto.btnIntroduzione.IsEnabled = false;
                    }

                    rigoprospetto.btnIntroduzione.Tag = prospettoprofilo.Id.ToString();
                }

                if (prospettoesercizio.swMovimenti == false)
                {
                    rigoprospetto.grdRigoProspetto.RowDefinitions[3].Height = new GridLength(0);
                    rigoprospetto.Height -= 22;
                }
                else
                {
                    if (prospettoprofilo.swRichiesto == false)
                    {
                        rigoprospetto.btnProspetto.IsEnabled = false;
                    }

                    // The Tag carries the profile-schedule Id for the button handlers, as for the
                    // other section buttons.
                    rigoprospetto.btnProspetto.Tag = prospettoprofilo.Id.ToString();
                }

                if (prospettoesercizio.swCommento == false)
                {
                    rigoprospetto.grdRigoProspetto.RowDefinitions[4].Height = new GridLength(0);
                    rigoprospetto.Height -= 22;
                }
                else
                {
                    if (prospettoprofilo.swRichiesto == false)
                    {
                        rigoprospetto.btnCommento.IsEnabled = false;
                    }

                    rigoprospetto.btnCommento.Tag = prospettoprofilo.Id.ToString();
                }

                if (prospettoesercizio.swConformita == false)
                {
                    rigoprospetto.grdRigoProspetto.RowDefinitions[5].Height = new GridLength(0);
                    rigoprospetto.Height -= 22;
                }
                else
                {
                    if (prospettoprofilo.swRichiesto == false)
                    {
                        rigoprospetto.btnConformita.IsEnabled = false;
                    }

                    rigoprospetto.btnConformita.Tag = prospettoprofilo.Id.ToString();
                }

                // SE L'ALTEZZA E' 16 SIGNIFICA CHE ERANO TUTTI FALSE
                if (rigoprospetto.Height == 16)
                {
                    return null;
                }

                if (prospettoesercizio.swMovimenti == true)
                {
                    rigoprospetto.grdRigoProspetto.RowDefinitions[3].Height = new GridLength(0);
                    rigoprospetto.Height -= 22;
                }

                return rigoprospetto;
            }
            else
            {
                return null;
            }
        }

        /// <summary>
        /// Adds the children of idparent under li in Ordine order, and recurses so that each child
        /// gathers its own children. Children are selected by parent Id only, without filtering on
        /// balance type.
        /// </summary>
        private void treenodiprofilo(TreeViewItem li, int idparent)
        {
            IOrderedEnumerable<Prospettini> nodi = this.ListaProspettiNI.Where(x => x.IdParent == idparent).OrderBy(o => o.Ordine);
            foreach (Prospettini item in nodi)
            {
                Profiliniprospetti rigoprofilo = this.ProfiloNi.ListaProspetti.FirstOrDefault(x => x.IdProspetto == item.Id);
                if (rigoprofilo == null)
                {
                    continue;
                }

                TreeViewItem nodo = new TreeViewItem();
                nodo.Name = "Tree" + item.Id.ToString();
                nodo.Header = this.CreaUCProspetto(rigoprofilo, item);
                nodo.IsExpanded = true;
                nodo.Tag = item;

                // A child without a header is dropped together with its descendants, because the
                // recursion runs only for nodes that are added.
                if (nodo.Header != null)
                {
                    this.treenodiprofilo(nodo, item.Id.Value);
                    li.Items.Add(nodo);
                }
            }
        }
        #endregion Profili
    }
}
