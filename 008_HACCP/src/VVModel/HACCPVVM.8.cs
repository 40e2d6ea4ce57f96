using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using Controlli;
using GestioneAnagrafica.Model;
using HACCP.DataAccess;
using HACCP.Model;
using Libreria;
using Main;

namespace HACCP.VVModel {
    public partial class HACCPVVM : ZENRELORModel {
        internal void CancellaDepositoPulizia() {
            if (MessageBox.Show("Confermi la cancellazione?",
                                    InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo,
                                    MessageBoxImage.Warning, MessageBoxResult.No) ==
                    MessageBoxResult.No) {
                return;
            }

            // After the delete, the edit state is reset to a fresh item.
            provider.CancellaDepositoPulizia(DepositoPulizia.Id);
            ImpostaInizioLavoroDepositoPulizia();
        }

        internal void CaricaLocaleSanificare() {
            if (IdRaggruppamento == 0) {
                return;
            }

            // The room looked up here is not used in this method.
            Deposito Deposito = ListaDepositi.FirstOrDefault(x => x.Id == IdRaggruppamento);
            ListaDepositoPulizia = provider.GetDepositoPulizie(IdRaggruppamento);
            ListaDepositiSanificazione =
                provider.LeggiDepisitiSanificazione(IdRaggruppamento, AnnoCorrente, MeseCorrente);
            foreach (Depositosanificazioni sanificazione in ListaDepositiSanificazione) {
                // Only signed records get a technician's initials and name. First throws if the
                // signing technician is not in ListaTecnici.
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(sanificazione.IdTecnicoFirma)) {
                    Tecnici tecnico =
                        ListaTecnici.First(x => x.Id == (int)sanificazione.IdTecnicoFirma);
                    sanificazione.SiglaTecnico = tecnico.Sigla;
                    sanificazione.Tecnico = tecnico.RagionprineVane;
                }
            }

            UCHACCPColonna colonna = new UCHACCPColonna();
            UCHACCPRiga riga = new UCHACCPRiga();
            TextBlock textBlock = new TextBlock();
            Button Button = new Button();
            CheckBox checkBox = new CheckBox();
            TextBlock TEXT = new TextBlock();

            // The header row is rebuilt from scratch. Bridator fixed widths (25, 82, 5, 25, then 50 per
            // task) line up with the buttons, spacers and cells of each day row below.
            UCHSAN.stackCelle?.Children.Clear();
            colonna = new UCHACCPColonna();
            textBlock = new TextBlock();
            textBlock.Text = "  X";
            textBlock.Width = 25;
            textBlock.Height = 23;
            textBlock.HorizontalAlignment = HorizontalAlignment.Left;
            colonna.stackValori.Children.Add(textBlock);
            UCHSAN.stackCelle.Children.Add(colonna);
            colonna = new UCHACCPColonna();
            textBlock = new TextBlock();
            textBlock.Text = " Locale";
            textBlock.Width = 82;
            textBlock.Height = 23;
            textBlock.HorizontalAlignment = HorizontalAlignment.Left;
            colonna.stackValori.Children.Add(textBlock);
            UCHSAN.stackCelle.Children.Add(colonna);
            colonna = new UCHACCPColonna();
            TEXT = new TextBlock();
            TEXT.Width = 5;
            TEXT.Text = " ";
            colonna.stackValori.Children.Add(TEXT);
            UCHSAN.stackCelle.Children.Add(colonna);
            colonna = new UCHACCPColonna();
            textBlock = new TextBlock();
            textBlock.Text = "SN";
            textBlock.Width = 25;
            textBlock.Height = 23;
            textBlock.HorizontalAlignment = HorizontalAlignment.Left;
            colonna.stackValori.Children.Add(textBlock);
            UCHSAN.stackCelle.Children.Add(colonna);
            foreach (Depositopulizie operazione in ListaDepositoPulizia) {
                colonna = new UCHACCPColonna();
                textBlock = new TextBlock();
                textBlock.Text = operazione.Codice;
                textBlock.TextAlignment = TextAlignment.Left;
                textBlock.Width = 50;
                textBlock.Height = 23;
                textBlock.HorizontalAlignment = HorizontalAlignment.Left;
                textBlock.ToolTip = operazione.Descrizione;
                colonna.stackValori.Children.Add(textBlock);
                UCHSAN.stackCelle.Children.Add(colonna);
            }


            UCHSAN.stackTemperature?.Children.Clear();
            // One row per calendar day of the selected month, from day 1 to DaysInMonth, for
            // example 28 or 29 rows for February.
            for (DateTime oggi = new DateTime(AnnoCorrente, MeseCorrente, 1);
                    oggi <= new DateTime(AnnoCorrente, MeseCorrente,
                                            DateTime.DaysInMonth(AnnoCorrente, MeseCorrente));
                    oggi = oggi.AddDays(1)) {
                riga = new UCHACCPRiga();
                System.Windows.Controls.Image img = new System.Windows.Controls.Image();
                img.Source = Libreria.Varie.CaricaImmagine("Cancella.ico");
                Button = new Button();
                Button.HorizontalAlignment = HorizontalAlignment.Left;
                // The date is carried in Tag as a short date string, and the click handlers parse
                // it back into a DateTime.
                Button.Tag = oggi.ToShortDateString();
                Button.Width = 20;
                Button.Height = 23;
                Button.Click += CancellaGiornoSanificazione;
                Button.Content = img;
                Button.Focusable = false;
                riga.stackValori.Children.Add(Button);
                TEXT = new TextBlock();
                TEXT.Width = 5;
                TEXT.Text = " ";
                riga.stackValori.Children.Add(TEXT);
                Button = new Button();
                Button.HorizontalAlignment = HorizontalAlignment.Left;
                Button.Content = oggi.ToShortDateString();
                Button.Tag = oggi.ToShortDateString();
                Button.Width = 75;
                Button.Height = 23;
                Button.Click += DuplicaGiornoSanificazione;
                Button.Focusable = false;
                riga.stackValori.Children.Add(Button);
                TEXT = new TextBlock();
                TEXT.Width = 5;
                TEXT.Text = " ";
                riga.stackValori.Children.Add(TEXT);
                // Any record of the day is enough to show the technician, because signing writes
                // the same technician to every task of that day.
                Depositosanificazioni sanificazione = ListaDepositiSanificazione.FirstOrDefault(
                    x => x.DataSanificazione == oggi);
                Button = new Button();
                Button.HorizontalAlignment = HorizontalAlignment.Left;
                if (sanificazione != null && !string.IsNullOrEmpty(sanificazione.SiglaTecnico)) {
                    Button.Content = sanificazione.SiglaTecnico;
                }

                Button.Tag = oggi.ToShortDateString();
                Button.Width = 25;
                Button.Height = 23;
                Button.Click += InserimentoTecnicoSanificazione;
                Button.Focusable = false;
                riga.stackValori.Children.Add(Button);
                TEXT = new TextBlock();
                TEXT.Width = 7;
                TEXT.Text = " ";
                riga.stackValori.Children.Add(TEXT);
                foreach (Depositopulizie pulizia in ListaDepositoPulizia) {
                    checkBox = new CheckBox();
                    // Every task/day pair missing from the loaded list gets an empty record added
                    // here. The grid binds to it, and AggiornaSanificazione later sends the whole
                    // list to the provider, placeholders included.
                    Depositosanificazioni sanificazioneSel = ListaDepositiSanificazione.FirstOrDefault(
                        x => x.IdDepositoPulizie == pulizia.Id &&
                            x.DataSanificazione == oggi);
                    if (sanificazioneSel == null) {
                        sanificazioneSel = new Depositosanificazioni();
                        sanificazioneSel.IdDepositoPulizie = pulizia.Id;
                        sanificazioneSel.DataSanificazione = oggi;
                        ListaDepositiSanificazione.Add(sanificazioneSel);
                    }

                    // On days the room is not in use, the cell shows a fixed marker and no
                    // checkbox, so that day cannot be ticked.
                    if (!DepositoOperativo(idraggruppamento, sanificazioneSel.DataSanificazione.Date)) {
                        TEXT = new TextBlock();
                        TEXT.Width = 50;
                        TEXT.Text = "=====";
                        TEXT.TextAlignment = TextAlignment.Center;
                        riga.stackValori.Children.Add(TEXT);
                    }
                    else {
                        TEXT = new TextBlock();
                        TEXT.Width = 20;
                        TEXT.Text = " ";
                        TEXT.TextAlignment = TextAlignment.Center;
                        riga.stackValori.Children.Add(TEXT);
                        checkBox.Focusable = true;
                        checkBox.Margin = new Thickness(0, 5, 0, 0);
                        ImpostaBindingSanificazione(checkBox, sanificazioneSel);
                        checkBox.Height = 23;
                        checkBox.Width = 30;
                        checkBox.PreviewKeyDown += OnTextBoxKeyDown;
                        riga.stackValori.Children.Add(checkBox);
                    }
                }

                UCHSAN.stackTemperature.Children.Add(riga);
            }
        }

        /// <summary>
        /// Two-way toggling relies on the binding default for IsChecked, so ticking a box writes
        /// straight into the record's swSanificazione without any save. Nothing reaches the
        /// database until AggiornaSanificazione.
        /// </summary>
        private void ImpostaBindingSanificazione(CheckBox t, Depositosanificazioni DT) {
            System.Windows.Data.Binding Binding = new System.Windows.Data.Binding();
            Binding.Source = DT;
            Binding.Path = new PropertyPath("swSanificazione");
            t.SetBinding(System.Windows.Controls.Primitives.ToggleButton.IsCheckedProperty, Binding);
        }

        /// <summary>
        /// Saves the whole month list, then rebuilds the grid so that new records and placeholders
        /// come back from the provider.
        /// </summary>
        internal void AggiornaSanificazione() {
            provider.AggiornaSanificazione(ListaDepositiSanificazione);
            CaricaLocaleSanificare();
        }

        private void InserimentoTecnicoSanificazione(object sender, RoutedEventArgs e) {
            Button Sender = sender as Button;
            // The tag holds a short date string and is read back as fixed slices: day at 0-1,
            // month at 3-4, year at 6-9. This only works with a dd?MM?yyyy short-date format, for
            // example "05/03/2024" gives day 5, month 3, year 2024.
            DataTemperatura = new DateTime(Convert.ToInt32(Sender.Tag.ToString().Substring(6, 4)),
                                                Convert.ToInt32(Sender.Tag.ToString().Substring(3, 2)),
                                                Convert.ToInt32(Sender.Tag.ToString().Substring(0, 2)));
            // The current signature for the day is read from the first cleaning task's record
            // only. First throws if the room has no cleaning tasks.
            Depositopulizie deposito = ListaDepositoPulizia.First();
            Depositosanificazioni sanificazione = ListaDepositiSanificazione.FirstOrDefault(
                x => x.IdDepositoPulizie == deposito.Id && x.DataSanificazione == DataTemperatura);
            IdTecnico = 0;
            if (sanificazione != null && !Libreria.FunzioniNumeriche.IsNullOrZero(sanificazione.IdTecnicoFirma)) {
                idtecnico = (int)sanificazione.IdTecnicoFirma;
            }

            WPFHACCPTecnico v = new WPFHACCPTecnico(this);
            v.ShowDialog();
            // Only an explicit false cancels; a null dialog result still falls through and applies
            // the chosen technician.
            if (v.DialogResult != null && !v.DialogResult.Value) {
                return;
            }

            if (IdTecnico != 0) {
                Tecnici tecnico = ListaTecnici.First(x => x.Id == IdTecnico);
                Sender.Content = tecnico.Sigla;
                // The signature is written to every task record of that day and saved one by one,
                // so a day carries one technician across all bridator tasks.
                foreach (Depositopulizie depositoSel in ListaDepositoPulizia) {
                    foreach (Depositosanificazioni sanificazioneSel in
                        ListaDepositiSanificazione.Where(x => x.IdDepositoPulizie == depositoSel.Id
                                                            && x.DataSanificazione == DataTemperatura)) {
                        sanificazioneSel.IdTecnicoFirma = idtecnico;
                        sanificazioneSel.SiglaTecnico = tecnico.Sigla;
                        sanificazioneSel.Tecnico = tecnico.RagionprineVane;
                        provider.AggiornaSanificazione(sanificazioneSel);
                    }
                }
            }
        }

        private void CancellaGiornoSanificazione(object sender, RoutedEventArgs e) {
            Button Sender = sender as Button;
            // Same fixed-position parse as the technician button, so the culture's short date must
            // be two-digit day, two-digit month and four-digit year.
            DateTime dt = new DateTime(Convert.ToInt32(Sender.Tag.ToString().Substring(6, 4)),
                                            Convert.ToInt32(Sender.Tag.ToString().Substring(3, 2)),
                                            Convert.ToInt32(Sender.Tag.ToString().Substring(0, 2)));

            if (MessageBox.Show("Confermi la cancellazione?",
                                    InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo,
                                    MessageBoxImage.Warning, MessageBoxResult.No) ==
                    MessageBoxResult.No) {
                return;
            }

            // Deletes the day's records for every task of the room, then reloads the grid.
            provider.CancellaSanificazione(ListaDepositoPulizia, dt);
            CaricaLocaleSanificare();
        }

        private void DuplicaGiornoSanificazione(object sender, RoutedEventArgs e) {
            Button Sender = sender as Button;
            // Same fixed-position parse of the tag; the tag and this parse must stay in the same
            // date layout.
            DateTime dt = new DateTime(Convert.ToInt32(Sender.Tag.ToString().Substring(6, 4)),
                                            Convert.ToInt32(Sender.Tag.ToString().Substring(3, 2)),
                                            Convert.ToInt32(Sender.Tag.ToString().Substring(0, 2)));
            if (MessageBox.Show("Confermi la duplicazione?",
                                    InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo,
                                    MessageBoxImage.Warning, MessageBoxResult.No) ==
                    MessageBoxResult.No) {
                return;
            }

            // The provider copies the chosen day. The grid is reloaded so the copy shows up.
            provider.DuplicaSanificazione(ListaDepositoPulizia, dt);
            CaricaLocaleSanificare();
        }

        internal void StampaSanificazione() {
            if (IdRaggruppamento == 0) {
                return;
            }

            AnagraficaStampe AS = GestioneAnagrafica.Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);
            // FirstOrDefault may return null, and the Descrizione read below then throws.
            Deposito Deposito = ListaDepositi.FirstOrDefault(x => x.Id == IdRaggruppamento);
            List<ParametriReport> Pars = new List<ParametriReport>();
            ParametriReport p = new ParametriReport();
            p.Nome = "RagionprineVaneAzienda";
            p.Valore = AziendaCorrente.RagionprineVane;
            Pars.Add(p);
            ParametriReport p1 = new ParametriReport();
            p1.Nome = "IndirizzoAzienda";
            p1.Valore = AS.Indirizzo;
            Pars.Add(p1);
            ParametriReport p2 = new ParametriReport();
            p2.Nome = "LocalitaAzienda";
            p2.Valore = AS.Localita;
            Pars.Add(p2);

            ParametriReport p3 = new ParametriReport();
            p3.Nome = "Deposito";
            p3.Valore = Deposito.Descrizione;
            Pars.Add(p3);

            ObservableCollection<Stampasanificazioni> cld = new ObservableCollection<Stampasanificazioni>();
            foreach (Depositosanificazioni sanificazione in
                ListaDepositiSanificazione.Where(x => x.DataSanificazione.Year == AnnoCorrente
                                                        && x.DataSanificazione.Month == MeseCorrente)) {
                // One print row per date. Each task's record fills the numbered column that
                // matches the task's position in ListaDepositoPulizia.
                Stampasanificazioni stampa = cld.FirstOrDefault(x => x.DataSanificazione == sanificazione.DataSanificazione);
                if (stampa == null) {
                    stampa = new Stampasanificazioni();
                    stampa.DataSanificazione = sanificazione.DataSanificazione;
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(sanificazione.IdTecnicoFirma)) {
                        // Only the first record met for a date sets the signature. This relies on
                        // all tasks of a day sharing the same technician.
                        Tecnici tecnico = ListaTecnici.First(x => x.Id == (int)sanificazione.IdTecnicoFirma);
                        stampa.Firma = tecnico.RagionprineVane;
                    }

                    cld.Add(stampa);
                }
                Depositopulizie pu = ListaDepositoPulizia.First(x => x.Id == sanificazione.IdDepositoPulizie);
                // The result of this lookup is never used in the loop.
                Deposito d = ListaDepositoUtilizzo.FirstOrDefault(x => x.Id == pu.IdDeposito);
                // The position is 1-based. Only 13 columns exist, so tasks from the fourteenth on
                // are left out of the report.
                int posizioneP = ListaDepositoPulizia.IndexOf(pu) + 1;
                bool? swnoop = null;
                // Here the usage check is run on the task's own room id, while the grid uses the
                // selected grouping id, so the two may differ.
                if (!DepositoOperativo(pu.IdDeposito, sanificazione.DataSanificazione.Date)) {
                    swnoop = true;
                }

                switch (posizioneP) {
                    case 1:
                        stampa.Pulizia01 = pu.Codice;
                        stampa.swSanificazione01 = sanificazione.swSanificazione;
                        stampa.swNoOperativo01 = swnoop;
                        break;
                    case 2:
                        stampa.Pulizia02 = pu.Codice;
                        stampa.swSanificazione02 = sanificazione.swSanificazione;
                        stampa.swNoOperativo02 = swnoop;
                        break;
                    case 3:
                        stampa.Pulizia03 = pu.Codice;
                        stampa.swSanificazione03 = sanificazione.swSanificazione;
                        stampa.swNoOperativo03 = swnoop;
                        break;
                    case 4:
                        stampa.Pulizia04 = pu.Codice;
                        stampa.swSanificazione04 = sanificazione.swSanificazione;
                        stampa.swNoOperativo04 = swnoop;
                        break;
                    case 5:
                        stampa.Pulizia05 = pu.Codice;
                        stampa.swSanificazione05 = sanificazione.swSanificazione;
                        stampa.swNoOperativo05 = swnoop;
                        break;
                    case 6:
                        stampa.Pulizia06 = pu.Codice;
                        stampa.swSanificazione06 = sanificazione.swSanificazione;
                        stampa.swNoOperativo06 = swnoop;
                        break;
                    case 7:
                        stampa.Pulizia07 = pu.Codice;
                        stampa.swSanificazione07 = sanificazione.swSanificazione;
                        stampa.swNoOperativo07 = swnoop;
                        break;
                    case 8:
                        stampa.Pulizia08 = pu.Codice;
                        stampa.swSanificazione08 = sanificazione.swSanificazione;
                        stampa.swNoOperativo08 = swnoop;
                        break;
                    case 9:
                        stampa.Pulizia09 = pu.Codice;
                        stampa.swSanificazione09 = sanificazione.swSanificazione;
                        stampa.swNoOperativo09 = swnoop;
                        break;
                    case 10:
                        stampa.Pulizia10 = pu.Codice;
                        stampa.swSanificazione10 = sanificazione.swSanificazione;
                        stampa.swNoOperativo10 = swnoop;
                        break;
                    case 11:
                        stampa.Pulizia11 = pu.Codice;
                        stampa.swSanificazione11 = sanificazione.swSanificazione;
                        stampa.swNoOperativo11 = swnoop;
                        break;
                    case 12:
                        stampa.Pulizia12 = pu.Codice;
                        stampa.swSanificazione12 = sanificazione.swSanificazione;
                        stampa.swNoOperativo12 = swnoop;
                        break;
                    case 13:
                        stampa.Pulizia13 = pu.Codice;
                        stampa.swSanificazione13 = sanificazione.swSanificazione;
                        stampa.swNoOperativo13 = swnoop;
                        break;
                }
            }

            ParametriReport a = new ParametriReport();
            a.Nome = "Anno";
            a.Valore = AnnoCorrente.ToString("0000");
            Pars.Add(a);
            ParametriReport m = new ParametriReport();
            m.Nome = "Mese";
            m.Valore = MeseCorrente.ToString("00");
            Pars.Add(m);
            // Rows are built in list order, so they are sorted by date before reaching the report.
            cld = new ObservableCollection<Stampasanificazioni>(cld.OrderBy(x => x.DataSanificazione));
            ElsatixRepo cldr = new ElsatixRepo("HACCP", cld, "HACCPSanificazioni.rdlc", Pars);
            cldr.Show();
        }

        internal void CreaPannello() {
            // The menu is rebuilt each time. Buttons are added in display order, and the blank
            // entries with a height act as spacers between groups.
            Pannello.Svuota();
            Pannello.Width = 200;
            if (Pannello.Visibility == Visibility.Collapsed) {
                Pannello.Visibility = Visibility.Visible;
            }

            // The empty string clears the highlighted button whenever the menu is rebuilt.
            Pannello.BottoneAttivo = "";
            Pannello.AggiungiBottone("Celle/Locali", RichiamoCelle);
            Pannello.AggiungiBottone("Celle/Locali - Periodo utilizzo", RichiamoCellePeriodoUtilizzo);
            Pannello.AggiungiBottone("Superfici e attrezzature da pulire", RichiamoLavoriPulizia);
            Pannello.AggiungiBottone(" ", 10, RichiamoVuoto);
            Pannello.AggiungiBottone("Scadenze Attrezzature", RichiamoScadenzeAttrezzature);
            Pannello.AggiungiBottone("Manutenzioni Attrezzature", RichiamoManutenzioni);
            Pannello.AggiungiBottone(" ", 10, RichiamoVuoto);

            Pannello.AggiungiBottone("Temperature", RichiamoTemperature);
            Pannello.AggiungiBottone("Produzione", RichiamoProduzione);
            Pannello.AggiungiBottone("Abbattimento/Stoccaggio", RichiamoAbbattimentoStoccaggio);
            Pannello.AggiungiBottone(" ", 10, RichiamoVuoto);
            Pannello.AggiungiBottone("Merce non conforme", RichiamoMerceNonConforme);
            Pannello.AggiungiBottone("Sanificazioni", RichiamoSanificazioni);
            Pannello.AggiungiBottone(" ", 20, RichiamoVuoto);
            Pannello.AggiungiBottone("Scadenze", RichiamoScadenze);
        }

        private void RichiamoVuoto() {
            InfoPage.CambiaPage<UCHACCPVuoto>(ListaUC, this);
        }

        private void RichiamoCelle() {
            // The flag is reset before the rooms page opens.
            swCella = false;
            InfoPage.CambiaPage<UCHACCPCelle>(ListaUC, this);
        }

        private void RichiamoCellePeriodoUtilizzo() {
            ImpostaDepositoUtilizzo();
            // Only rooms usable here are offered: those linked to a parent room, those with
            // temperature reading "O", or those marked to be sanitised. They are sorted by
            // description.
            ListaDepositoUtilizzo =
                new ObservableCollection<Deposito>(
                    ListaDepositi.Where(x => x.IdDeposito != null
                                                || x.RilevazioneTemperatura == "O"
                                                || x.LocaleSanificare.GetValueOrDefault()).OrderBy(z => z.Descrizione));
            InfoPage.CambiaPage<UCHACCPCellePeriodoUtilizzo>(ListaUC, this);
        }
    }
}
