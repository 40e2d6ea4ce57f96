/*
 * Builds the WPF parts of an availability calendar: handlers that show or hide sections or flip a
 * flag and redraw, a context menu for each day whose items open detail dialogs or a report, and
 * factory methods that make bordered text cells sized by LarghezzaCoefficiente and
 * AltezzaCoefficiente. AggiungiDisponibilita stacks one day's count cells in a vertical column,
 * choosing rows by the sw flags and by InfoGlobali.LicenzaUso, and gives every cell the same menu.
 * Each menu handler reads the day's date back from that menu's Tag, queries provider, and opens a
 * modal dialog built with this view-model. The header helpers measure sample text in the calendar
 * font at dimensionefont and add one label per day or month.
 */
using Controlli;
using Disponibilita.ControlliDisponibilita;
using Disponibilita.DataAccess;
using Disponibilita.Model;
using Libreria;
using LibreriaHotel;
using Main;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Globalization;
using System.Linq;
using System.Text;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media;

namespace Disponibilita.VVModel
{
    public partial class DisponibilitaVVM : ZENRELORModel
    {
        /// <summary>
        /// Any state other than Visible, including Hidden, switches the series section to Visible,
        /// so two clicks from Visible return it to Visible.
        /// </summary>
        private void btncollapsserie_Click(object sender, RoutedEventArgs e)
        {
            if (datiserie.Visibility == Visibility.Visible) datiserie.Visibility = Visibility.Collapsed;
            else
                datiserie.Visibility = Visibility.Visible;
        }

        private void scrolla(object sender, MouseWheelEventArgs e)
        {
            // Wheel Delta is positive when the wheel rolls up, so subtracting it moves the view
            // up: offset 500 with a Delta of 120 goes to 380.
            UCCalendario.scrollCalendario.ScrollToVerticalOffset(UCCalendario.scrollCalendario.VerticalOffset - e.Delta);
        }

        private void btncollapstip_Click(object sender, RoutedEventArgs e)
        {
            if (datidispontipologia.Visibility == Visibility.Visible) datidispontipologia.Visibility = Visibility.Collapsed;
            else
                datidispontipologia.Visibility = Visibility.Visible;
        }

        private void btncambiaord_Click(object sender, RoutedEventArgs e)
        {
            // The ordering flag is only read during a redraw, so the calendar is rebuilt at once
            // to apply the new setting.
            swordinetipologia = !swordinetipologia;
            ridisegnadisponibilita();
        }

        private void btncollapsdettaglioallotment_Click(object sender, RoutedEventArgs e)
        {
            // Same pattern as the ordering toggle: flip the allotment detail flag, then rebuild
            // the calendar so it takes effect.
            swriducidettaglioallotment = !swriducidettaglioallotment;
            ridisegnadisponibilita();
        }

        private void btncollapsallotment_Click(object sender, RoutedEventArgs e)
        {
            if (datiallotment.Visibility == Visibility.Visible) datiallotment.Visibility = Visibility.Collapsed;
            else
                datiallotment.Visibility = Visibility.Visible;
        }

        private void btncollapsaltrerisorse_Click(object sender, RoutedEventArgs e)
        {
            if (datialtrerisorse.Visibility == Visibility.Visible) datialtrerisorse.Visibility = Visibility.Collapsed;
            else
                datialtrerisorse.Visibility = Visibility.Visible;
        }

        /// <summary>
        /// Builds the menu for one day: its Tag holds a filtrodettagli with only Data set, and
        /// items are added in a fixed order. The "Attesa caparra" item is always created but only
        /// added when LicenzaUso equals "92".
        /// </summary>
        private ContextMenu nuovomenupopup(DateTime corrente)
        {
            ContextMenu rmenu = new ContextMenu();
            MenuItem item1 = new MenuItem();
            item1.Header = "Dettaglio prenotazioni";
            item1.Click += visualizzadettaglioprenotazioni;
            rmenu.Tag = new filtrodettagli()
            {
                Data = corrente
            };

            MenuItem item4 = new MenuItem();
            item4.Header = "Dettaglio camere chiuse";
            item4.Click += visualizzadettagliochiuse;

            MenuItem item2 = new MenuItem();
            item2.Header = "Dettaglio residuo allotment";
            item2.Click += visualizzadettaglioallotment;

            MenuItem item3 = new MenuItem();
            item3.Header = "Dettaglio lista d'attesa";
            item3.Click += visualizzadettagliolistadattesa;

            MenuItem item5 = new MenuItem();
            item5.Header = "Check disponibilità";
            item5.Click += checkdisponibilita;

            MenuItem item6 = new MenuItem();
            item6.Header = "Attesa caparra";
            item6.Click += attesacaparra;

            rmenu.Items.Add(item1);
            rmenu.Items.Add(item4);
            rmenu.Items.Add(item2);
            rmenu.Items.Add(item3);
            rmenu.Items.Add(item5);
            if (InfoGlobali.LicenzaUso=="92")
              rmenu.Items.Add(item6);
            return rmenu;
        }

        private void visualizzadettaglioprenotazioni(object sender, RoutedEventArgs e)
        {
            // Every menu handler follows this path: the clicked MenuItem's Parent is the
            // ContextMenu from nuovomenupopup, and its Tag is the filtrodettagli with the day's
            // date. The handlers only work for items built there.
            MenuItem item = sender as MenuItem;
            ContextMenu parent = item.Parent as ContextMenu;

            filtrodettagli filtro = parent.Tag as filtrodettagli;
            // IdTipologia is never set by nuovomenupopup, so from this menu the filter carries
            // only the date and the type keeps bridator default.
            ListaDettaglioPrenotazioni = provider.GetListaDettaglioPrenotazioni(filtro.Data, filtro.IdTipologia);
            // ListaDettaglioPrenotazioni is assigned before the modal dialog is created with this
            // view-model.
            WpfDettaglioPrenotazioni wpf = new WpfDettaglioPrenotazioni(this);
            wpf.ShowDialog();
        }

        private void visualizzadettagliolistadattesa(object sender, RoutedEventArgs e)
        {
            MenuItem item = sender as MenuItem;
            ContextMenu parent = item.Parent as ContextMenu;

            filtrodettagli filtro = parent.Tag as filtrodettagli;
            // The waiting list reuses the ListaDettaglioPrenotazioni property and the same dialog
            // window as the bookings detail.
            ListaDettaglioPrenotazioni = provider.GetListaDettaglioListaAttesa(filtro.Data, filtro.IdTipologia);
            WpfDettaglioPrenotazioni wpf = new WpfDettaglioPrenotazioni(this);
            wpf.ShowDialog();
        }

        private void visualizzadettagliochiuse(object sender, RoutedEventArgs e)
        {
            MenuItem item = sender as MenuItem;
            ContextMenu parent = item.Parent as ContextMenu;

            filtrodettagli filtro = parent.Tag as filtrodettagli;
            ListaCamereChuse = provider.GetCamereChiuse(filtro.Data, filtro.IdTipologia);
            // An empty result shows a message box instead of opening an empty closed-rooms window.
            if (ListaCamereChuse.Count > 0)
            {
                WpfCamereChiuse wpf = new WpfCamereChiuse(this);
                wpf.ShowDialog();
            }
            else
            {
                MessageBox.Show("Nessuna camera chiusa per il periodo indicato");
            }
        }

        private void visualizzadettaglioallotment(object sender, RoutedEventArgs e)
        {
            MenuItem item = sender as MenuItem;
            ContextMenu parent = item.Parent as ContextMenu;

            filtrodettagli filtro = parent.Tag as filtrodettagli;
            // The user picks how many days the report covers, starting from the clicked date; the
            // box starts at 1.
            InputBox input = new InputBox("Numero giorni (max 15)", TipoTexbox.Numero, 2);
            input.Valore = 1;
            input.ShowDialog();
            // Zero ends the handler without a report, and values above 15 return silently. A
            // negative value passes both checks, but no indice (always at least 1) is less than or
            // equal to it, so every row is dropped.
            if (input != null && input.ValoreIntero != 0)
            {
                if (input.ValoreIntero > 15) return;
                int giorni = input.ValoreIntero;
                ObservableCollection<StampaAllotment> lstall = new ObservableCollection<StampaAllotment>();
                // Rows whose description contains "TOTALE" in any letter case are skipped; each
                // remaining allotment can become one report row.
                foreach (Allotment allot in ListaAllotment.Where(x=>!x.Descrizione.ToUpper().Contains("TOTALE")))
                {
                    bool swinserito = false;
                    StampaAllotment rstampa = new StampaAllotment();
                    rstampa.Contratto = allot.Descrizione;
                    rstampa.Tipologia = allot.Tipologia;
                    // Only dates on or after the clicked day are considered, and only days with a
                    // positive room count fill a column.
                    foreach (DatiAllotment da in allot.Dati.Where(x => x.Data >= filtro.Data))
                    {
                        if (da.NumeroCamere>0)
                        {
                            // indice is the 1-based day offset from the clicked date: clicked on
                            // the 10th, data on the 12th gives 2 + 1 = 3.
                            int indice = da.Data.Subtract(filtro.Data).Days + 1;
                            if (indice <= giorni)
                            {
                                swinserito = true;
                                // The property name is built with two digits, so indice 3 sets
                                // Giorno03. The 15-day cap limits the names to Giorno01 through
                                // Giorno15. The value is set by reflection, so StampaAllotment
                                // must expose such a property accepting an int.
                                rstampa.GetType().GetProperty("Giorno" + indice.ToString("00")).SetValue(rstampa, da.NumeroCamere);
                            }
                        }
                    }
                    // An allotment with no positive count inside the chosen days is left out of
                    // the report.
                    if (swinserito) lstall.Add(rstampa);
                }

                // Two report parameters go with the data: a heading text and the start date, both
                // formatted as short dates in the current culture.
                List<ParametriReport> lstpar = new List<ParametriReport>();
                ParametriReport prr = new Main.ParametriReport();
                prr.Nome = "Intestazione";
                prr.Valore = "Residuo allotments dal " + filtro.Data.ToShortDateString() + " per " + giorni.ToString() + " giorni";
                lstpar.Add(prr);
                prr = new Main.ParametriReport();
                prr.Nome = "GiornoInizio";
                prr.Valore = filtro.Data.ToShortDateString();
                lstpar.Add(prr);

                // The report gets a list holding the single collection of rows as its data.
                var lstdati = new List<object>();
                lstdati.Add(lstall);
                ElsatixRepo report = new ElsatixRepo("Disponibilita", lstdati, "ResiduoAllotment.rdlc", lstpar, true);
                report.ShowDialog();
            }
        }

        private void checkdisponibilita(object sender, RoutedEventArgs e)
        {
            MenuItem item = sender as MenuItem;
            ContextMenu parent = item.Parent as ContextMenu;

            filtrodettagli filtro = parent.Tag as filtrodettagli;
            // provider returns an HTML string for the date; the dialog gets null as its third
            // argument.
            string htmltipologia = provider.CheckDisponibilita(filtro.Data);
            WpfCheckDisponibilita wpf = new WpfCheckDisponibilita(this, htmltipologia, null);
            wpf.ShowDialog();
        }

        private void attesacaparra(object sender, RoutedEventArgs e)
        {
            MenuItem item = sender as MenuItem;
            ContextMenu parent = item.Parent as ContextMenu;

            filtrodettagli filtro = parent.Tag as filtrodettagli;
            string htmltipologia = provider.AttesaCaparra(filtro.Data);
            // Same window as the availability check, but with the "Attesa caparra" text as its
            // third argument.
            WpfCheckDisponibilita wpf = new WpfCheckDisponibilita(this, htmltipologia,"Attesa caparra");
            wpf.ShowDialog();
        }

        /// <summary>
        /// The NuovoAllotment overloads fill in a white background and no tooltip, then forward to
        /// the four-argument version.
        /// </summary>
        private UIElement NuovoAllotment(string valore)
        {
            return NuovoAllotment(valore,Brushes.White,null);
        }

        private UIElement NuovoAllotment(string valore, string testotooltip)
        {
            return NuovoAllotment(valore, Brushes.White, testotooltip);
        }
        private UIElement NuovoAllotment(string valore, System.Windows.Media.SolidColorBrush sfondo)
        {
            return NuovoAllotment(valore, sfondo, null);
        }

        /// <summary>
        /// valore must be an integer string, because int.Parse throws on anything else. A negative
        /// value is drawn in red. A tooltip is set only when the text is not null or empty.
        /// </summary>
        private UIElement NuovoAllotment(string valore, System.Windows.Media.SolidColorBrush sfondo,string testotooltip)
        {
            Border rborder = new Border();
            rborder.Background = sfondo;
            rborder.BorderThickness = new Thickness(1);
            rborder.BorderBrush = Brushes.LightGray;
            rborder.Width = LarghezzaCoefficiente;
            rborder.Height = AltezzaCoefficiente;
            System.Windows.Controls.TextBlock rtext = new System.Windows.Controls.TextBlock();
            rtext.Background = sfondo;
            rtext.Text = valore;
            if (int.Parse(valore) < 0) rtext.Foreground = Brushes.Red;
            rtext.HorizontalAlignment = HorizontalAlignment.Center;
            if (!string.IsNullOrEmpty(testotooltip))
                rtext.ToolTip = testotooltip;
            rborder.Child = rtext;
            return rborder;
        }

        /// <summary>
        /// Code and description cell. The code column is as wide as ten zeros measured in the
        /// calendar font at dimensionefont, so the description starts at the same x on every row.
        /// The description has a fixed width of 150.
        /// </summary>
        private Border Nuovoelemento(string codice, int dimensionecodice, string descrizione)
        {
            Border rborder = new Border();
            rborder.Height = AltezzaCoefficiente;
            rborder.BorderBrush = Brushes.LightGray;
            rborder.BorderThickness = new Thickness(1);
            StackPanel rsp = new StackPanel();
            rsp.Orientation = Orientation.Horizontal;
            System.Windows.Controls.TextBlock rtextcod = new System.Windows.Controls.TextBlock();
            rtextcod.Width = new FormattedText("0000000000", CultureInfo.CurrentCulture, FlowDirection.LeftToRight, new Typeface(UCCalendario.FontFamily.Source), dimensionefont, Brushes.Black).Width;
            rtextcod.Text = codice;
            rsp.Children.Add(rtextcod);
            rtextcod.Background = Brushes.White;
            System.Windows.Controls.TextBlock rtextdet = new System.Windows.Controls.TextBlock();
            rtextdet.Text = descrizione;
            rtextdet.Width = 150;
            rsp.Children.Add(rtextdet);
            rborder.Child = rsp;
            return rborder;
        }

        /// <summary>
        /// The Nuovoelemento overloads chain down to the five-argument version, filling in black
        /// text, a white background, centred alignment or no width as needed.
        /// </summary>
        private UIElement Nuovoelemento(string nomeallotment, HorizontalAlignment horizontalAlignment)
        {
            return Nuovoelemento(nomeallotment, Brushes.White, horizontalAlignment, null);
        }

        private UIElement Nuovoelemento(string testo, System.Windows.Media.SolidColorBrush solidColorBrush)
        {
            return Nuovoelemento(testo, solidColorBrush, HorizontalAlignment.Center, null);
        }
        /// <summary>
        /// Here the brush argument sets the text colour and the background is fixed to white,
        /// unlike the overload below, where a brush sets the background.
        /// </summary>
        private UIElement Nuovoelemento(string testo, int widht, System.Windows.Media.SolidColorBrush coloreTesto)
        {
            return Nuovoelemento(testo, coloreTesto, Brushes.White, HorizontalAlignment.Center,widht);
        }
        private UIElement Nuovoelemento(string testo, System.Windows.Media.SolidColorBrush solidColorBrush,HorizontalAlignment horizontalAlignment,double? widht)
        {
            return Nuovoelemento(testo,Brushes.Black, solidColorBrush, horizontalAlignment,widht);
        }
        /// <summary>
        /// Returns a DockPanel wrapping the bordered Controlli.TextBlock, not the border itself.
        /// Without a width the border takes whatever size its container gives it; the height is
        /// always AltezzaCoefficiente.
        /// </summary>
        private UIElement Nuovoelemento(string testo, System.Windows.Media.SolidColorBrush coloreTesto,System.Windows.Media.SolidColorBrush coloreSfondo, HorizontalAlignment horizontalAlignment, double? widht)
        {
            DockPanel rs = new DockPanel();
            Border rb = new Border();
            rb.BorderThickness = new Thickness(1);
            rb.Background = coloreSfondo;
            rb.BorderBrush = Brushes.LightGray;
            rb.Height = AltezzaCoefficiente;
            Controlli.TextBlock rt = new Controlli.TextBlock();
            rt.Text = testo;
            rt.Height = AltezzaCoefficiente;
            rt.HorizontalAlignment = horizontalAlignment;
            rt.Background = Brushes.Transparent;
            rt.Foreground = coloreTesto;
            rb.Child = rt;
            if (widht.HasValue) rb.Width = widht.Value;
            rs.Children.Add(rb);
            return rs;
        }

        private UIElement Nuovoelemento(string testo)
        {
            return Nuovoelemento(testo,Brushes.White,HorizontalAlignment.Center,null);
        }
        private UIElement Nuovoelemento(string testo, double width)
        {
            return Nuovoelemento(testo, Brushes.White, HorizontalAlignment.Center, width);
        }

        /// <summary>
        /// Rows are stacked top to bottom in a fixed order. Total, confirmed, group-confirmed and
        /// confirmed-balance rows always appear; every other row depends on a flag or a LicenzaUso
        /// value. All cells share the one menu, so a right click anywhere in the column opens
        /// details for dispon.Data.
        /// </summary>
        internal StackPanel AggiungiDisponibilita(Model.Disponibilita dispon)
        {
            StackPanel retval = new StackPanel();
            // One menu instance is shared by every cell of the day column, so bridator Tag carries the
            // date that all the detail handlers read.
            ContextMenu rmenu = nuovomenupopup(dispon.Data);
            retval.Width = LarghezzaCoefficiente;
            retval.Orientation = Orientation.Vertical;
            Border rtb = NuovaTB(dispon.TotaleCamere);
            rtb.ContextMenu = rmenu;
            retval.Children.Add(rtb);
            if (swchiuse)
            {
                Border rtb2 = NuovaTB(dispon.CamereChiuse);
                rtb2.ContextMenu = rmenu;
                retval.Children.Add(rtb2);
            }
            Border rtb3 = NuovaTB(dispon.CamereConfermate);
            rtb3.ContextMenu = rmenu;
            retval.Children.Add(rtb3);
            Border rtb4 = NuovaTB(dispon.ConfermateGruppi);
            rtb4.ContextMenu = rmenu;
            retval.Children.Add(rtb4);
            // The confirmed-allotment row is shown only for three LicenzaUso values, and the
            // TopFlight row below only for one of them.
            if (InfoGlobali.LicenzaUso == "23" || InfoGlobali.LicenzaUso == "904" || InfoGlobali.LicenzaUso == "463")
            {
                Border rtb41 = NuovaTB(dispon.ConfermateAllotment);
                rtb41.ContextMenu = rmenu;
                retval.Children.Add(rtb41);
            }
            if (InfoGlobali.LicenzaUso == "463")
            {
                Border rtb42 = NuovaTB(dispon.ConfermateTopFlight);
                rtb42.ContextMenu = rmenu;
                retval.Children.Add(rtb42);
            }
            Border rtbx = NuovaTB(dispon.SaldoConfermate,Brushes.Lavender);
            rtbx.ContextMenu = rmenu;
            retval.Children.Add(rtbx);
            if (InfoGlobali.LicenzaUso != "160" && InfoGlobali.LicenzaUso != "92")
            {
                // Occupancy percentage: total 50, closed 2 and SaldoConfermate 12 give totalecam
                // 48 and saldocamere 36, so 3600 / 48 = 75. Integer division truncates, and zero
                // usable rooms yields 0 instead of dividing by zero.
                int totalecam = dispon.TotaleCamere - dispon.CamereChiuse;
                int saldocamere = totalecam - dispon.SaldoConfermate;
                int percoccupazione = 0;
                if (totalecam > 0) percoccupazione = (saldocamere * 100) / totalecam;
                Border rtbp = NuovaTB(percoccupazione);
                rtbp.ContextMenu = rmenu;
                retval.Children.Add(rtbp);
            }
            if (swallotmentgarantite)
            {
                Border rtb7 = NuovaTB(dispon.AllotmentGarantite);
                rtb7.ContextMenu = rmenu;
                retval.Children.Add(rtb7);
                Border rtb8 = NuovaTB(dispon.SaldoAllotmentGarantito,Brushes.Lavender);
                rtb8.ContextMenu = rmenu;
                retval.Children.Add(rtb8);
            }
            if (swopzione)
            {
                Border rtb6 = NuovaTB(dispon.CamereOpzioni);
                rtb6.ContextMenu = rmenu;
                retval.Children.Add(rtb6);
            }
            if (swallotment)
            {
                // Shows CamereAllotment minus AllotmentGarantite, so with 10 and 4 the cell reads
                // 6.
                Border rtb62 = NuovaTB(dispon.CamereAllotment - dispon.AllotmentGarantite);
                rtb62.ContextMenu = rmenu;
                retval.Children.Add(rtb62);
            }
            if (swserie)
            {
                Border rtb9 = NuovaTB(dispon.CamereSerie);
                // The series cell turns yellow when ListaDatiSerie has an entry for the same
                // DateTime, compared exactly, with Scadute above zero.
                if (ListaDatiSerie.FirstOrDefault(x => x.Data == dispon.Data && x.Scadute > 0) != null) rtb9.Background = Brushes.Yellow;
                rtb9.ContextMenu = rmenu;
                retval.Children.Add(rtb9);
            }
            // The overall Saldo row appears only if at least one of the option, allotment or
            // series rows is shown.
            if (swopzione == true || swallotment==true || swserie == true)
            {
                Border rtb10 = NuovaTB(dispon.Saldo,Brushes.Lavender);
                rtb10.ContextMenu = rmenu;
                retval.Children.Add(rtb10);
            }
            if (swattesa)
            {
                Border rtb20 = NuovaTB(dispon.ListaAttesa);
                rtb20.ContextMenu = rmenu;
                retval.Children.Add(rtb20);
            }
            return retval;
        }

        /// <summary>
        /// Count cell: non-negative values are drawn black and negative ones red, over the given
        /// background. The size comes from the two coefficients, so all cells in a column line up.
        /// </summary>
        private Border NuovaTB(int valore, System.Windows.Media.SolidColorBrush solidColorBrush)
        {
            Border rborder = new Border();
            rborder.BorderThickness = new Thickness(1);
            rborder.BorderBrush = Brushes.LightGray;
            rborder.Background = solidColorBrush;
            rborder.Height = AltezzaCoefficiente;
            Controlli.TextBlock rtb = new Controlli.TextBlock();
            rtb.Text = valore.ToString();
            rtb.HorizontalAlignment = HorizontalAlignment.Center;
            rtb.Foreground = (valore >= 0 ? Brushes.Black : Brushes.Red);
            rtb.Background = Brushes.Transparent;
            rtb.Height = AltezzaCoefficiente;
            rborder.Width = LarghezzaCoefficiente;
            rborder.Child = rtb;
            return rborder;
        }
        /// <summary>
        /// Default count cell with a white background.
        /// </summary>
        private Border NuovaTB(int valore)
        {
            return NuovaTB(valore,Brushes.White);
        }

        private double calcolalarghezzacoefficiente()
        {
            // Cell width: the width of " 00/00 " with its spaces, measured in the calendar font at
            // dimensionefont, plus 5.
            FormattedText ft = new FormattedText(" 00/00 ", CultureInfo.CurrentCulture, FlowDirection.LeftToRight, new Typeface(UCCalendario.FontFamily.Source), dimensionefont, Brushes.Black);
            return ft.Width + 5;
        }

        private double calcolaaltezzacoefficiente()
        {
            // Cell height: the height of "00/00" in the same font and size, plus 10.
            FormattedText ft = new FormattedText("00/00", CultureInfo.CurrentCulture, FlowDirection.LeftToRight, new Typeface(UCCalendario.FontFamily.Source), dimensionefont, Brushes.Black);
            return ft.Height+10;
        }

        private void aggiungidescrizionigiorni(int giornimancantiprimomese,DateTime datainizio)
        {
            // Events are fetched once for the start date. Each of the giornimancantiprimomese days
            // gets a header, and a day matching an event is drawn red with the first match's
            // description as its tooltip. Matching uses exact DateTime equality.
            ObservableCollection<DatiEventi> listaeventi = provider.GetDatiEventi(datainizio);
            for (int i = 0; i < giornimancantiprimomese; i++)
            {
                IntestazioneGiornoDisponibilita rigd = new IntestazioneGiornoDisponibilita(datainizio.AddDays(i), dimensionefont, LarghezzaCoefficiente, AltezzaCoefficiente);
                DatiEventi reve = listaeventi.FirstOrDefault(x => x.Data == datainizio.AddDays(i));
                if (reve != null)
                {
                    rigd.Foreground = Brushes.Red;
                    rigd.ToolTip = reve.Descrizione;
                }
                UCCalendario.stkGiorno.Children.Add(rigd);
            }
            // The header height is the month row plus the day row, so stkMese.Height must already
            // be set when this runs.
            UCCalendario.stkGiorno.Height = AltezzaCoefficiente;
            UCCalendario.stkIntestazione.Height = UCCalendario.stkMese.Height + UCCalendario.stkGiorno.Height;
        }

        /// <summary>
        /// Export form of the day headers: two-digit day numbers, each followed by a semicolon.
        /// Starting on 30 January with 3 days gives "30;31;01;".
        /// </summary>
        private StringBuilder esportadescrizionigiorni(int giornimancantiprimomese, DateTime datainizio)
        {
            StringBuilder sb = new StringBuilder();
            for (int i = 0; i < giornimancantiprimomese; i++)
            {
                sb.Append(datainizio.AddDays(i).Day.ToString("00") + ";");
            }
            return sb;
        }

        /// <summary>
        /// Month label: two spaces, the month name from InfoGlobali.DescrizioneMese and the year,
        /// repeated as the tooltip. It uses a fixed font size of 12 instead of dimensionefont, and
        /// the border takes the given width.
        /// </summary>
        private System.Windows.Controls.Border crealabel(int anno, int mese, double width)
        {
            System.Windows.Controls.ToolTip ttip = new System.Windows.Controls.ToolTip();
            System.Windows.Controls.TextBlock rtblbl = new System.Windows.Controls.TextBlock();
            rtblbl.Height = AltezzaCoefficiente;
            rtblbl.FontSize = 12;
            rtblbl.Text = "  " + InfoGlobali.DescrizioneMese(mese) + " " + anno.ToString();
            ttip.Content = rtblbl.Text;
            rtblbl.ToolTip = ttip;
            rtblbl.HorizontalAlignment = System.Windows.HorizontalAlignment.Center;
            rtblbl.Background = System.Windows.Media.Brushes.White;
            rtblbl.Width = width;
            rtblbl.Focusable = false;
            System.Windows.Controls.Border rbprimocampo = new System.Windows.Controls.Border();
            rbprimocampo.BorderThickness = new Thickness(1);
            rbprimocampo.BorderBrush = System.Windows.Media.Brushes.Gray;
            rbprimocampo.Child = rtblbl;
            rbprimocampo.Height = AltezzaCoefficiente;
            rbprimocampo.Width = rtblbl.Width;
            return rbprimocampo;
        }
    }
}
