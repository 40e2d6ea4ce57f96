/*
 * Runs maintenance batches on the activation web service's FE and FEAnno data and builds two print
 * reports. Each method creates its own SOAP client and loads the lists it needs into memory. It
 * filters them with LINQ, and the write-back batches save each changed or new FEAnno row one call
 * at a time through PutFEAnnoEI. CtrFe only reads the data and reports counts in message boxes.
 * StampaCollegamenti and StampaCedolini join the service's link rows to the provider's client list
 * by LicenzaUso, filter and sort them by client, and open a report viewer. The methods share no
 * state except the view-model's filter, switch and revaluation properties.
 */
using Libreria;
using LibreriaPDF;
using LibreriaWS;
using Main;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using Controlli;
using System.Collections.Generic;
using System.Reflection;
using System.IO;
using FatturazioneElettronica.Model;
using WSAttivazioni = LibreriaWS.WSAttivazioni;

namespace ClientiInterno.VVModel
{
    public partial class ClientiInternoVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Copies each FEAnno row of the chosen year into the next year, for each FE that has no
        /// next-year row in the list loaded at the start.
        /// </summary>
        internal void DuplicaFEAnnoGlobale()
        {
            ObservableCollection<FatturazioneElettronica.Model.ClientiZENRELOR> listacliLink = new ObservableCollection<FatturazioneElettronica.Model.ClientiZENRELOR>();

            // No is the default button, so pressing Enter cancels the whole batch.
            if (MessageBox.Show("Confermi la duplicazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;

            // The input box is prefilled with the current year; an entered 0 skips all work but
            // still reaches the final message.
            InputBox UC = new InputBox("Anno da duplicare", TipoTexbox.Intero, 4);
            UC.ValoreIntero = DateTime.Now.Year;
            UC.Valore = DateTime.Now.Year;
            UC.ShowDialog();
            if (!string.IsNullOrEmpty(UC.Valore.ToString()))
            {
                int anno = Convert.ToInt32(UC.Valore);
                if (anno != 0)
                {
                   WSAttivazioni.WSAttivazioniSoapClient wsa = EndPoints.CreaIstanzaWSAttivazioni();
                   // Both lists are read once and never reloaded, so rows created below are not
                   // visible to the lookups that follow.
                   ObservableCollection<WSAttivazioni.FE> listafe = new ObservableCollection<WSAttivazioni.FE>(wsa.GetListaFE());
                   ObservableCollection<WSAttivazioni.FEAnno> listafeanno = new ObservableCollection<WSAttivazioni.FEAnno>(wsa.GetListaFEAnnoEI());
                    WSAttivazioni.FEAnno feanno = new WSAttivazioni.FEAnno();

                    foreach (WSAttivazioni.FE rif in listafe)
                    {
                        // Only rows of the chosen year for the current FE are used as templates.
                        foreach (WSAttivazioni.FEAnno rifa in listafeanno.Where(x=>x.IdFE==rif.Id && x.Esercizio==anno))
                        {
                            bool swe = false;

                            // For example, with year 2024 this looks for a 2025 row of the same
                            // FE; a row is created only when none exists.
                            if (listafeanno.FirstOrDefault(x => x.IdFE == rif.Id && x.Esercizio == anno+1) == null)
                            {
                                feanno = new WSAttivazioni.FEAnno();
                                // The template's properties are copied, then the year is advanced,
                                // Id is set to 0 and swConguaglio is cleared before saving.
                                GestioneDB.CopiaProprieta(rifa, feanno);
                                feanno.Esercizio = anno + 1;
                                feanno.Id = 0;
                                feanno.swConguaglio = false;
                                // Only when the source year is 2024, a copy whose Portale is "AI"
                                // is saved with "EI" instead.
                                if (anno == 2024 && feanno.Portale == "AI")
                                    feanno.Portale = "EI";
                                // The service's returned id, when nonzero, is stored on the local
                                // object.
                                int id = wsa.PutFEAnnoEI(feanno.Id, feanno.IdFE, feanno.Esercizio, feanno.NumeroDocumenti, feanno.swSoloXml, feanno.DocumentiUtilizzati, feanno.swSoloInvio, feanno.ImportoFatturaZENRELOR, feanno.PagamentoZENRELOR, feanno.swConguaglio, feanno.Username, feanno.PasswordSito, feanno.Portale, feanno.CodiceAzienda);
                                if (id != 0)
                                    feanno.Id = id;
                                swe = true;
                            }

                            // Here swe being false means the lookup above found a next-year row,
                            // so the FirstOrDefault below cannot return null; that existing row
                            // gets Portale "EI" and is saved again.
                            if (anno == 2024 && rifa.Portale == "AI" && swe == false)
                            {
                                feanno = listafeanno.FirstOrDefault(x => x.IdFE == rif.Id && x.Esercizio == anno + 1);
                                feanno.Portale = "EI";
                                int id = wsa.PutFEAnnoEI(feanno.Id, feanno.IdFE, feanno.Esercizio, feanno.NumeroDocumenti, feanno.swSoloXml, feanno.DocumentiUtilizzati, feanno.swSoloInvio, feanno.ImportoFatturaZENRELOR, feanno.PagamentoZENRELOR, feanno.swConguaglio, feanno.Username, feanno.PasswordSito, feanno.Portale, feanno.CodiceAzienda);
                                if (id != 0)
                                    feanno.Id = id;
                            }
                        }
                    }
                }
            }

            // Shown on every path that gets past the confirmation, including a zero year.
            MessageBox.Show("Duplicazione terminata", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }

       
        /// <summary>
        /// Writes an embedded spreadsheet to a temporary file and reads it row by row. Each row's
        /// username, site password and company code are copied onto the matching 2025 FEAnno rows,
        /// which are then saved through the service.
        /// </summary>
        internal void ImportEI()
        {
          WSAttivazioni.WSAttivazioniSoapClient wsa = EndPoints.CreaIstanzaWSAttivazioni();
          ObservableCollection<WSAttivazioni.FEAnno> listafeanno = new ObservableCollection<WSAttivazioni.FEAnno>(wsa.GetListaFEAnnoEI());

          System.Reflection.Assembly assembly = GetType().Assembly;
          // The resource name must match the embedded file's namespace path exactly.
          System.IO.Stream stream = assembly.GetManifestResourceStream("ClientiInterno.EasyInvoice.ClientiDNREI.xls");

          // GetTempFileName creates an empty .tmp file; renaming the extension gives a sibling
          // path, e.g. "tmpAB12.tmp" becomes "tmpAB12.xls", which is then created below.
          string file = System.IO.Path.GetTempFileName().Replace(".tmp", ".xls");

            // The whole resource is read into one buffer sized from the stream length.
            byte[] bytestream = new byte[stream.Length];
            stream.Read(bytestream, 0, bytestream.Length);

            System.IO.FileStream fs = new System.IO.FileStream(file, System.IO.FileMode.Create);
            fs.Write(bytestream, 0, bytestream.Length);
            fs.Flush();
            fs.Close();

            FunzioniExcel FEX = new FunzioniExcel(file);

            // Starts at 1 and is incremented before the first read, so the header row 1 is skipped
            // and data begins at row 2.
            int riga = 1;
            string r = string.Empty;
            string cel = string.Empty;
            string Username = string.Empty;
            string PasswordSito = string.Empty;
            string codiceazienda = string.Empty;


            while (true)
            {
                riga++;

                r = "A" + riga.ToString();
                cel = "O" + riga.ToString();

                // Each read covers columns A to O of one row; the code indexes the result from 1,
                // so [1,1] is column A and [1,13], [1,14], [1,15] are columns M, N and O.
                object[,] valori = FEX.LeggiCelle(r, cel); //questa mette il range e restituisce i valori
                // The first row with an empty column A ends the import.
                if (valori[1, 1] == null)
                    break;
                else
                {
                    // A row is applied only when M, N and O are all filled; only the username is
                    // trimmed.
                    if (valori[1, 13] != null && !string.IsNullOrEmpty(valori[1, 13].ToString()))
                    {
                        Username = valori[1, 13].ToString().Trim();
                        if (valori[1, 14] != null && !string.IsNullOrEmpty(valori[1, 14].ToString()))
                        {
                            PasswordSito = valori[1, 14].ToString();
                            if (valori[1, 15] != null && !string.IsNullOrEmpty(valori[1, 15].ToString()))
                            {
                                codiceazienda = valori[1, 15].ToString();

                                // Rows are matched on Utente against the code in column O, and
                                // that code is then written into CodiceAzienda.
                                foreach(WSAttivazioni.FEAnno rif in listafeanno.Where(x=>x.Esercizio==2025 && x.Utente== codiceazienda))
                                {
                                    rif.Username = Username;
                                    rif.PasswordSito = PasswordSito;
                                    rif.CodiceAzienda = codiceazienda;
                                    int id = wsa.PutFEAnnoEI(rif.Id, rif.IdFE, rif.Esercizio, rif.NumeroDocumenti, rif.swSoloXml, rif.DocumentiUtilizzati, rif.swSoloInvio, rif.ImportoFatturaZENRELOR, rif.PagamentoZENRELOR, rif.swConguaglio, rif.Username, rif.PasswordSito, rif.Portale, rif.CodiceAzienda);
                                    if (id != 0)
                                        rif.Id = id;
                                }
                            }
                        }
                    }
                }
            }

            // Closes the spreadsheet once the loop has ended.
            FEX.Close();
          
        }

        /// <summary>
        /// For each active company on portal "EI", reads its 2024 document statistics with the
        /// credentials stored on its FEAnno row and shows a message for each company with a nonzero
        /// count.
        /// </summary>
        internal void CtrFe()
        {
            WSAttivazioni.WSAttivazioniSoapClient wsa = EndPoints.CreaIstanzaWSAttivazioni();
            ObservableCollection<WSAttivazioni.FE> listafe = new ObservableCollection<WSAttivazioni.FE>(wsa.GetListaFE());
            ObservableCollection<WSAttivazioni.FEAnno> listafeanno = new ObservableCollection<WSAttivazioni.FEAnno>(wsa.GetListaFEAnnoEI());

            FatturazioneElettronica.DataAccess.FatturazioneElettronicaProvider prov = new FatturazioneElettronica.DataAccess.FatturazioneElettronicaProvider();
            FatturazioneElettronica.VVModel.FatturazioneElettronicaVVM fev = new FatturazioneElettronica.VVModel.FatturazioneElettronicaVVM(prov);
            // The false argument is passed through to ListaAziendeAttive as given.
            FatturazioneElettronica.Model.DatiAziende dati = fev.ListaAziendeAttive("EI",false);

            foreach (FatturazioneElettronica.Model.DatiAzienda rigo in dati.dati)
            {
                // Reset for every company so one without an FEAnno row does not carry the previous
                // company's statistics.
                fev.Statistche = new FatturazioneElettronica.Model.StatisticheFE();

                // Only the first FEAnno with this company code is used, whatever its year.
                WSAttivazioni.FEAnno fea = listafeanno.FirstOrDefault(x=>x.CodiceAzienda==rigo.AzCodice);

                if (fea != null)
                {
                  WSAttivazioni.FE fe = listafe.FirstOrDefault(x => x.Id == fea.IdFE);

                   fev.Statistche = fev.DocumentiDisponibili(fea.Portale, fea.Username, fea.PasswordSito, fea.CodiceAzienda, rigo.AzPartitaIva, false, 2024);
                   // DocumentiResidui is overwritten with the used count, so the check and message
                   // below report documents used in 2024.
                   fev.Statistche.DocumentiResidui = fev.Statistche.DocumentiUtilizzati;

                    if (fev.Statistche.DocumentiResidui != 0)
                        MessageBox.Show("Acq 2024 Licuso : " + rigo.AzCodice + " - " + fe.LicenzaUso.ToString() + " - Doc. " + fev.Statistche.DocumentiResidui.ToString());
                }


            }

            MessageBox.Show("Fine controllo ");
        }

        /// <summary>
        /// Uses the 2023 rows of the listed FE ids as templates. For each FE with Importato false
        /// that has no 2024 row in the loaded list, it saves a new row built from the template.
        /// </summary>
        internal void DuplicaAnniPrecedenti()
        {
            WSAttivazioni.WSAttivazioniSoapClient wsa = EndPoints.CreaIstanzaWSAttivazioni();
            ObservableCollection<WSAttivazioni.FE> aifeimporto = new ObservableCollection<WSAttivazioni.FE>(wsa.GetListaFE());
            ObservableCollection<WSAttivazioni.FEAnno> listafeanno = new ObservableCollection<WSAttivazioni.FEAnno>(wsa.GetListaFEAnnoEI());

          foreach (WSAttivazioni.FE feimporto in aifeimporto.Where(x => x.Id == 201 || x.Id == 202 || x.Id == 203 || x.Id == 205
          || x.Id == 209 || x.Id == 218 || x.Id == 220 || x.Id == 239 || x.Id == 242 || x.Id == 244 || x.Id == 248 || x.Id == 251))
            {
                foreach (WSAttivazioni.FEAnno rifeanno in listafeanno.Where(x=>x.IdFE==feimporto.Id && x.Esercizio==2023))
                {
                    // The loaded list is not updated after a save, so this lookup sees only rows
                    // that existed at load time.
                    foreach (WSAttivazioni.FE fe in aifeimporto.Where(x => x.Importato == false))
                    {
                        WSAttivazioni.FEAnno feanno = listafeanno.FirstOrDefault(x => x.IdFE == fe.Id && x.Esercizio == 2024);

                        if (feanno == null)
                        {
                            feanno = new WSAttivazioni.FEAnno();
                            // All template fields are copied, including Esercizio; only Id, IdFE
                            // and ImportoFatturaZENRELOR are then changed.
                            GestioneDB.CopiaProprieta(rifeanno, feanno);
                            feanno.Id = 0;
                            feanno.IdFE = fe.Id;
                            feanno.ImportoFatturaZENRELOR = null;
                            int id = wsa.PutFEAnnoEI(feanno.Id, feanno.IdFE, feanno.Esercizio, feanno.NumeroDocumenti, feanno.swSoloXml, feanno.DocumentiUtilizzati, feanno.swSoloInvio, feanno.ImportoFatturaZENRELOR, feanno.PagamentoZENRELOR, feanno.swConguaglio, feanno.Username, feanno.PasswordSito, feanno.Portale, feanno.CodiceAzienda);
                            if (id != 0)
                            {
                                feanno.Id = id;
                            }
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Raises ImportoFatturaZENRELOR of every FEAnno row in the chosen year by the chosen
        /// percentage and saves each one.
        /// </summary>
        internal void RivalutazioneFE()
        {
            int perc = 100;
            // Defaults shown in the dialog, which binds to this view-model and may change both
            // values.
            this.AnnoRivalutazione = DateTime.Today.Year;
            this.PercentualeRivalutazione = 8.6m;
            WPFClientiInternoRivalutazione rp = new WPFClientiInternoRivalutazione(this);
            rp.ShowDialog();
            // A null DialogResult is treated like confirmation, so closing the window without a
            // result still runs the batch.
            if (rp.DialogResult == null || rp.DialogResult.Value == true)
            {
                if (this.AnnoRivalutazione != 0)
                {
                   WSAttivazioni.WSAttivazioniSoapClient wsa = EndPoints.CreaIstanzaWSAttivazioni();
                   ObservableCollection<WSAttivazioni.FE> listafe = new ObservableCollection<WSAttivazioni.FE>(wsa.GetListaFE());
                   ObservableCollection<WSAttivazioni.FEAnno> listafeanno = new ObservableCollection<WSAttivazioni.FEAnno>(wsa.GetListaFEAnnoEI());

                    foreach (WSAttivazioni.FE item in listafe)
                    {
                        foreach (WSAttivazioni.FEAnno riga in listafeanno.Where(x => x.IdFE == item.Id && x.Esercizio == this.AnnoRivalutazione))
                        {
                         
                            // Rows with a null or zero amount are left untouched.
                            if (!Libreria.FunzioniNumeriche.IsNullOrZero(riga.ImportoFatturaZENRELOR))
                            {
                                // The increase is rounded to 2 decimals and the total to whole
                                // units, e.g. 455 at 8.6% gives 39.13, then 494.13, then 494.
                                decimal valore = FunzioniNumeriche.Arrotonda((decimal)riga.ImportoFatturaZENRELOR * this.PercentualeRivalutazione / (decimal)(perc), 2);
                                riga.ImportoFatturaZENRELOR = FunzioniNumeriche.AggiungiValore(riga.ImportoFatturaZENRELOR, valore);
                                riga.ImportoFatturaZENRELOR = FunzioniNumeriche.Arrotonda((decimal)riga.ImportoFatturaZENRELOR, 0);
                                // The returned id is not used here.
                                int id = wsa.PutFEAnnoEI(riga.Id, riga.IdFE, riga.Esercizio, riga.NumeroDocumenti, riga.swSoloXml, riga.DocumentiUtilizzati, riga.swSoloInvio, riga.ImportoFatturaZENRELOR, riga.PagamentoZENRELOR, riga.swConguaglio, riga.Username, riga.PasswordSito, riga.Portale, riga.CodiceAzienda);
                            }
                        }
                    }

                }
            }

            // Shown even when the dialog was cancelled or the year was 0.
            MessageBox.Show("Rivalutazione terminata", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }

        /// <summary>
        /// Builds the links report. It takes the service's link rows of the type in
        /// TipoCollegamentoFiltro, matches them to each client by LicenzaUso and splits each Valori
        /// string on '|'. It keeps the rows that pass the filters below and shows them sorted by
        /// client.
        /// </summary>
        internal void StampaCollegamenti()
        {
            WSAttivazioni.WSAttivazioniSoapClient wsa = EndPoints.CreaIstanzaWSAttivazioni();
            ObservableCollection<WSAttivazioni.DatiCollegamento> listadatic = new ObservableCollection<WSAttivazioni.DatiCollegamento>(wsa.GetListaCollegamenti().Where(x => x.Tipo == this.TipoCollegamentoFiltro));
            // The provider builds the client list from this view-model's current state.
            ListaCollegamentiStampa = provider.GetClientiCollegamenti(this);
         
            ObservableCollection<ClientiInterno.Model.Collegamenti> listacoll = new ObservableCollection<ClientiInterno.Model.Collegamenti>();

            // This filter turns both exclusion switches off, and they stay off on the view-model
            // after the report.
            if (this.TipoRTFiltro == "DNRRT")
            {
                this.swEscludiEmulatore = false;
                this.swEscludiDuplicati = false;
            }

            foreach (ClientiInterno.Model.Collegamenti item in ListaCollegamentiStampa)
            {
                ObservableCollection<WSAttivazioni.DatiCollegamento> listadati = new ObservableCollection<WSAttivazioni.DatiCollegamento>(listadatic.Where(x => x.LicenzaUso == item.LicenzaUso));
           
                foreach (WSAttivazioni.DatiCollegamento rigo in listadati)
                {
                    bool swrec = true;
                    String[] valori = rigo.Valori.Split('|');

                    // && binds tighter than ||, so this reads as (RT with an RT filter set) or (CM
                    // with a channel filter set); field 0 must then equal that filter.
                    if (this.TipoCollegamentoFiltro == "RT"  && !string.IsNullOrEmpty(this.TipoRTFiltro) || (this.TipoCollegamentoFiltro == "CM" && !string.IsNullOrEmpty(this.TipoChannelFiltro)))
                    {
                        if ((this.TipoCollegamentoFiltro == "RT" && valori[0] != this.TipoRTFiltro)
                            || (this.TipoCollegamentoFiltro == "CM" && valori[0] != this.TipoChannelFiltro))
                            swrec = false;
                    }

                    if (this.TipoCollegamentoFiltro == "RT")
                    {
                        // With swEscludiEmulatore set, rows whose field 0 is "DNRRT" are dropped.
                        if (valori[0] == "DNRRT" && this.swEscludiEmulatore)
                            swrec = false;
                        
                        // A later row is dropped when an already accepted row of the same licence
                        // contains field 5 anywhere in its Valori. This is a substring test, so
                        // "12" also matches an accepted "...|123|...", and the first row seen
                        // wins.
                        if (valori[0] != "DNRRT" && this.swEscludiDuplicati)
                        {
                          if (listacoll.FirstOrDefault(x => x.LicenzaUso == item.LicenzaUso && x.Valori.Contains(valori[5])) != null)
                              swrec = false;
                        }

                        // A model filter other than "VUOTO" keeps only rows whose field 4 contains
                        // it, ignoring case; rows with an empty field 4 are dropped. RT rows need
                        // at least five fields for this, and six when duplicates are excluded.
                        if (!string.IsNullOrEmpty(this.StampaModelloRT) && this.StampaModelloRT.ToUpper()!="VUOTO" &&
                            ((!string.IsNullOrEmpty(valori[4]) && !valori[4].ToUpper().Contains(this.StampaModelloRT.ToUpper())) 
                              || (string.IsNullOrEmpty(valori[4]))))
                         swrec = false;

                        // The filter "VUOTO" keeps only rows whose field 4 is empty.
                        if (!string.IsNullOrEmpty(this.StampaModelloRT) && this.StampaModelloRT.ToUpper() == "VUOTO" && !string.IsNullOrEmpty(valori[4]))
                            swrec = false;
                    }

                    if (swrec)
                    {
                      // Each accepted row becomes one report line with the client's licence and
                      // name and the raw Valori string.
                      ClientiInterno.Model.Collegamenti col = new ClientiInterno.Model.Collegamenti();
                      col.LicenzaUso = item.LicenzaUso;
                      col.Cliente = item.Cliente;
                      col.Tipo = rigo.Tipo;
                      col.Valori = rigo.Valori;
                      listacoll.Add(col);
                    }
                }
            }

            // No report is opened when nothing passes the filters.
            if (listacoll.Count() != 0)
            {
                listacoll = new ObservableCollection<ClientiInterno.Model.Collegamenti>(listacoll.OrderBy(x => x.Cliente));
                ElsatixRepo dstpcf = new ElsatixRepo("ClientiInterno", listacoll, "ClientiInternoCollegamenti.rdlc");
                dstpcf.Show();
            }

        }

        /// <summary>
        /// Builds the payroll-slip report from the "CP" link rows. Each row's Valori is split on
        /// '|' into database name, 2023 count, 2024 count and 2024 date. Filtered rows are sorted
        /// by client, and the number of distinct clients is passed as a report parameter.
        /// </summary>
        internal void StampaCedolini()
        {
            WSAttivazioni.WSAttivazioniSoapClient wsa = EndPoints.CreaIstanzaWSAttivazioni();
            ObservableCollection<WSAttivazioni.DatiCollegamento> listadatic = new ObservableCollection<WSAttivazioni.DatiCollegamento>(wsa.GetListaCollegamenti().Where(x => x.Tipo == "CP"));
            ListaCollegamentiStampa = provider.GetClientiCollegamenti(this);

            ObservableCollection<ClientiInterno.Model.Cedolini> listacoll = new ObservableCollection<ClientiInterno.Model.Cedolini>();

            foreach (ClientiInterno.Model.Collegamenti item in ListaCollegamentiStampa)
            {
                ObservableCollection<WSAttivazioni.DatiCollegamento> listadati = new ObservableCollection<WSAttivazioni.DatiCollegamento>(listadatic.Where(x => x.LicenzaUso == item.LicenzaUso));

                foreach (WSAttivazioni.DatiCollegamento rigo in listadati)
                {
                    // Fields 1 and 2 must be integer text, and field 3 must be a date whenever the
                    // 2024 count is nonzero; otherwise the Convert calls throw.
                    String[] valori = rigo.Valori.Split('|');

                    ClientiInterno.Model.Cedolini col = new ClientiInterno.Model.Cedolini();
                    col.LicenzaUso = item.LicenzaUso;
                    col.PartitaIVA = item.PartitaIVA;
                    col.Cliente = item.Cliente;
                    col.Database = valori[0];

                    if (valori[1]!=null)
                     col.Cedolini2023 = Convert.ToInt32(valori[1]);

                    if (valori[2] != null)
                    {
                        col.Cedolini2024 = Convert.ToInt32(valori[2]);
                        if (col.Cedolini2024 != 0)
                           col.Data2024 = Convert.ToDateTime(valori[3]);
                    }

                    bool swrec = true;

                    // Databases whose upper-cased name contains any of these words or starts with
                    // "Z_" are left out.
                    if (col.Database.ToUpper().Contains("PROVA") || col.Database.ToUpper().Contains("PROVE") || col.Database.ToUpper().Contains("COPIA") || col.Database.ToUpper().Contains("COPIE")
                         || col.Database.ToUpper().Contains("FILES") || col.Database.ToUpper().Contains("SYSTEM") || col.Database.ToUpper().StartsWith("Z_"))
                        swrec = false;

                    // Names containing "BRARIREL" are excluded as well, by the same
                    // case-insensitive test.
                    if (col.Database.ToUpper().Contains("BRARIREL"))
                        swrec = false;

                    // Rows where both yearly counts are null or zero are dropped.
                    if (Libreria.FunzioniNumeriche.IsNullOrZero(col.Cedolini2024) && Libreria.FunzioniNumeriche.IsNullOrZero(col.Cedolini2023))
                        swrec = false;

                    if (swrec)
                     listacoll.Add(col);
                }
            }

            if (listacoll.Count() != 0)
            {
                listacoll = new ObservableCollection<ClientiInterno.Model.Cedolini>(listacoll.OrderBy(x => x.Cliente));

                int nrclienti = 0;
                string scliente = string.Empty;


                // Counts the changes of client name in the sorted list, e.g. A, A, B, C, C gives
                // 3; this relies on the OrderBy above.
                foreach (ClientiInterno.Model.Cedolini item in listacoll)
                {
                    if (string.IsNullOrEmpty(scliente) || scliente != item.Cliente)
                    {
                        scliente = item.Cliente;
                        nrclienti++;
                    }
                }

                // The count reaches the report as the parameter "NrClienti".
                ParametriReport cp = new ParametriReport();
                cp.Nome = "NrClienti";
                cp.Valore = nrclienti.ToString();
                List<ParametriReport> par = new List<ParametriReport>();
                par.Add(cp);
              
                ElsatixRepo dstpcf = new ElsatixRepo("ClientiInterno", listacoll, "ClientiInternoCedolini.rdlc",par);
                dstpcf.Show();
            }

        }
    }
}
