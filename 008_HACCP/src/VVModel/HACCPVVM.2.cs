using Controlli;
using HACCP.DataAccess;
using HACCP.Model;
using Libreria;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;
using Button = Controlli.Button;
using TextBlock = Controlli.TextBlock;
using TextBox = Controlli.TextBox;

namespace HACCP.VVModel
{
    public partial class HACCPVVM : ZENRELORModel
    {
        internal void ModificaPeriodoUtilizzo(Depositoperiodoutilizzo pu)
        {
            if(pu == null) return;
            // The period is taken from the loaded list by Id, so edits apply to that list's
            // instance rather than to the argument.
            PeriodoUtilizzo = ListaPeriodiUtilizzo.FirstOrDefault(x =>x.Id == pu.Id);
            if(PeriodoUtilizzo == null) return;
            // Enters edit mode and enables the update and delete buttons for the selected period.
            swUtilizzo = true;
            UCHPU.btnAggiornaPeriodo.IsEnabled = true;
            UCHPU.btnCancellaPeriodo.IsEnabled = true;
            UCHPU.txtDataInizio.Focus();
        }

        internal void CancellaPeriodUtilizzo()
        {
            // Nothing is deleted unless the user answers Yes. No is the default button.
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            provider.CancellaperiodoUtilizzo(PeriodoUtilizzo.Id);
            // After the delete, the form is reset to an empty period and the buttons are disabled
            // again.
            PeriodoUtilizzo = new Depositoperiodoutilizzo();
            swUtilizzo = false;
            UCHPU.btnAggiornaPeriodo.IsEnabled = false;
            UCHPU.btnCancellaPeriodo.IsEnabled = false;
            // The list is reread from the provider and filtered to the current cell, so the
            // deleted period disappears.
            ListaPeriodiUtilizzo = new ObservableCollection<Depositoperiodoutilizzo>(provider.LeggiPeriodiUtilizzo().Where(x=>x.IdDeposito == CellaCorrente.Id));
        }
        internal void CaricaRaggruppamento()
        {
            if(IdRaggruppamento == 0) return;
            Deposito dac = ListaDepositi.FirstOrDefault(x => x.Id == IdRaggruppamento);
            // For an hourly group ("O"), the year and month are taken from DataOraria. This way
            // the readings loaded below include the chosen day.
            if(dac.RilevazioneTemperatura == "O") { AnnoCorrente = DataOraria.Year; MeseCorrente = DataOraria.Month; }
            ListaDepositoTemperature = provider.LeggiTemperature(AnnoCorrente, MeseCorrente);
            foreach (var temperatura in ListaDepositoTemperature)
            {
                // The technician's initials and name are copied onto each signed reading so the
                // grid can show them. First throws if the signing technician is not in
                // ListaTecnici.
                if(temperatura.IdTecnicoFirma.IsNullOrZero() == false)
                {
                    Tecnici td = ListaTecnici.First(x => x.Id == temperatura.IdTecnicoFirma);
                    temperatura.SiglaTecnico = td.Sigla;
                    temperatura.Tecnico = td.RagionprineVane;
                }
            }
            ListaDepositiTemperature = new ObservableCollection<Deposito>();
            if(dac.RilevazioneTemperatura == "O") ListaDepositiTemperature.Add(dac);
            else ListaDepositiTemperature = new ObservableCollection<Deposito>(ListaDepositi.Where(x => x.IdDeposito == IdRaggruppamento));
            // With no cells to show, the grid is left exactly as it was before the call. The
            // clearing below is not reached.
            if (ListaDepositiTemperature != null && ListaDepositiTemperature.Count() == 0) return;
            foreach(var depositotemperature in ListaDepositoTemperature)
            {
                depositotemperature.swSelezione = true;
                // For an hourly group, only readings of the group's own cell are kept. For the
                // other modes, only readings of cells whose IdDeposito is the group are kept.
                if (dac.RilevazioneTemperatura == "O" && depositotemperature.IdDeposito != dac.Id) depositotemperature.swSelezione = false;
                else
                {
                    Deposito mv = ListaDepositi.FirstOrDefault(x => x.Id == depositotemperature.IdDeposito);
                    if (dac.RilevazioneTemperatura == "O")
                    {
                        if(mv.Id != IdRaggruppamento) depositotemperature.swSelezione = false ;
                    }
                    else
                    {
                        if (mv.IdDeposito != IdRaggruppamento) depositotemperature.swSelezione = false;
                    }
                }
            }
            // The list is rebuilt from the kept readings. The lookups below then see only the
            // cells shown in the grid.
            ListaDepositoTemperature = new ObservableCollection<Depositotemperature>(ListaDepositoTemperature.Where(x=>x.swSelezione == true));
            UCHACCPColonna uc = new UCHACCPColonna();
            UCHACCPRiga ur = new UCHACCPRiga();
            TextBlock ttesta = new TextBlock();
            Button btn;
            TextBox ntext;
            TextBlock ntesta;
            // The header and body panels are emptied before rebuilding. Otherwise each reload
            // would append a second grid.
            if (UCHT.stackCelle != null) UCHT.stackCelle.Children.Clear();
            uc = new UCHACCPColonna(); ttesta = new TextBlock(); ttesta.Text = "  X"; ttesta.Width = 25; ttesta.Height=23;ttesta.HorizontalAlignment=HorizontalAlignment.Left;
            uc.stackValori.Children.Add(ttesta); UCHT.stackCelle.Children.Add(uc);
            uc = new UCHACCPColonna(); ttesta = new TextBlock(); ttesta.Text = " Celle"; ttesta.Width = 82; ttesta.Height = 23; ttesta.HorizontalAlignment = HorizontalAlignment.Left;
            uc.stackValori.Children.Add(ttesta); UCHT.stackCelle.Children.Add(uc);
            uc = new UCHACCPColonna(); ntesta= new TextBlock(); ntesta.Width = 5;  ntesta.Text = " "; uc.stackValori.Children.Add(ntesta); UCHT.stackCelle.Children.Add(uc);
            uc = new UCHACCPColonna(); ttesta = new TextBlock(); ttesta.Text = "RT"; ttesta.Width = 25; ttesta.Height = 23; ttesta.HorizontalAlignment = HorizontalAlignment.Left;
            uc.stackValori.Children.Add(ttesta); UCHT.stackCelle.Children.Add(uc);
            foreach (Deposito td in ListaDepositiTemperature)
            {
                uc = new UCHACCPColonna();
                ttesta = new TextBlock(); ttesta.Text = td.Sigla; ttesta.TextAlignment = TextAlignment.Left; ttesta.Width = 50; ttesta.Height = 23; ttesta.HorizontalAlignment = HorizontalAlignment.Left;
                if (td.ColoreHaccp != null && !string.IsNullOrEmpty(td.ColoreHaccp.Descrizione)) ttesta.Background = (Brush)new BrushConverter().ConvertFromString(td.ColoreHaccp.Descrizione);
                ttesta.ToolTip = td.Descrizione;
                uc.stackValori.Children.Add(ttesta); UCHT.stackCelle.Children.Add(uc);
                uc = new UCHACCPColonna();
                ntesta = new TextBlock(); ntesta.Width = 10; ntesta.Text = " "; uc.stackValori.Children.Add(ntesta); UCHT.stackCelle.Children.Add(uc);
            }
            if (UCHT.stackTemperature != null) UCHT.stackTemperature.Children.Clear();
            if(dac.RilevazioneTemperatura != "O")
            {
                // Builds one row per calendar day, from the 1st to the last day of MeseCorrente.
                // DaysInMonth handles leap years, so February 2024 gives 29 rows.
                for (DateTime math = new DateTime(AnnoCorrente,MeseCorrente,1);math<=new DateTime(AnnoCorrente,MeseCorrente,DateTime.DaysInMonth(AnnoCorrente,MeseCorrente));math=math.AddDays(1))
                {
                    ur = new UCHACCPRiga();
                    Image img = new Image();
                    img.Source = Varie.CaricaImmagine("Cancella.ico");
                    btn = new Button();btn.HorizontalAlignment = HorizontalAlignment.Left; btn.Tag = math.ToShortDateString(); btn.Width = 20; btn.Height = 23; 
                    btn.Click += CancellaGiorno ;btn.Content = img; btn.Focusable = false;
                    ur.stackValori.Children.Add(btn);
                    ntesta = new TextBlock(); ntesta.Width = 5; ntesta.Text = " "; ur.stackValori.Children.Add(ntesta);
                    btn = new Button(); btn.HorizontalAlignment = HorizontalAlignment.Left;
                    btn.Content = math.ToShortDateString(); btn.Tag = math.ToShortDateString(); btn.Width = 75; btn.Height = 23;
                    btn.Click += DuplicaGiorno; btn.Focusable = false;
                    ur.stackValori.Children.Add(btn);
                    ntesta = new TextBlock(); ntesta.Width = 5; ntesta.Text = " "; ur.stackValori.Children.Add(ntesta);
                    // The technician mark for a day comes from the first reading found on that
                    // date, whatever bridator cell.
                    Depositotemperature dt = ListaDepositoTemperature.FirstOrDefault(x => x.DataRilevazioneTemperatura == math);
                    btn = new Button();
                    btn.HorizontalAlignment = HorizontalAlignment.Left;
                    if (dt != null && string.IsNullOrEmpty(dt.SiglaTecnico) == false) btn.Content = dt.SiglaTecnico;                    
                    btn.Tag = math.ToShortDateString(); btn.Width = 25; btn.Height = 23; btn.Click += InserimentoTecnico; btn.Focusable = false;
                    ur.stackValori.Children.Add(btn);
                    ntesta = new TextBlock(); ntesta.Width = 7; ntesta.Text = " "; ur.stackValori.Children.Add(ntesta);
                    foreach (Deposito td in ListaDepositiTemperature)
                    {
                        ntext = new TextBox();
                        ntext.Tipo = TipoTexbox.DECIMALE;
                        // Missing readings are added as blank rows so every cell and day has a
                        // bound input. For a 31-day month with 4 cells there are 124 rows. All of
                        // them are passed to the provider on save.
                        Depositotemperature nt = ListaDepositoTemperature.FirstOrDefault(x =>x.IdDeposito == td.Id && x.DataRilevazioneTemperatura == math);
                        if(nt== null)
                        {
                            nt = new Depositotemperature();
                            nt.IdDeposito = td.Id; nt.DataRilevazioneTemperatura = math;
                            ListaDepositoTemperature.Add(nt);
                        }
                        // Cells that are not operational on that date get a "=====" placeholder
                        // instead of an input. Their blank row still stays in the list.
                        if (!DepositoOperativo( nt.IdDeposito, nt.DataRilevazioneTemperatura.Date) )
                        {
                            ntesta = new TextBlock(); ntesta.Width = 50; ntesta.Text = "====="; ntesta.TextAlignment = TextAlignment.Center; ur.stackValori.Children.Add(ntesta);
                        }
                        else
                        {
                            ntext.CifreIntere = 2;
                            ntext.CifreDecimali = 2;
                            ntext.Focusable = true;
                            ImpostaBinding(ntext, nt);
                            // The Tag holds the reading's Id. T_MouseRightButtonDown looks the
                            // reading up by this Id.
                            ntext.Height = 23; ntext.Width = 50; ntext.Tag = nt.Id;
                            ntext.PreviewMouseRightButtonDown += T_MouseRightButtonDown;
                            ntext.PreviewKeyDown += OnTextBoxKeyDown;
                            if (nt.swManutenzione == true) ntext.Background = Brushes.Red;
                            ur.stackValori.Children.Add(ntext);
                        }
                        ntesta = new TextBlock(); ntesta.Width = 10; ntesta.Text = "°"; ur.stackValori.Children.Add(ntesta);
                    }
                    UCHT.stackTemperature.Children.Add(ur);
                }
            }
            else
            {
                // Builds one row per hour, 00:00 to 23:00, for the single day DataOraria.
                for (Int32 i = 0; i < 24; i++)
                {
                    TimeSpan to = new TimeSpan(i, 0, 0);
                    ur = new UCHACCPRiga();
                    Image img = new Image();
                    img.Source = Varie.CaricaImmagine("Cancella.ico");
                    btn = new Button(); btn.HorizontalAlignment = HorizontalAlignment.Left; btn.Tag = i.ToString(); btn.Width = 20; btn.Height = 23;
                    btn.Click += CancellaGiornoOrario; btn.Content = img; btn.Focusable = false;
                    ur.stackValori.Children.Add(btn);
                    ntesta = new TextBlock(); ntesta.Width = 5; ntesta.Text = " "; ur.stackValori.Children.Add(ntesta);
                    btn = new Button(); btn.HorizontalAlignment = HorizontalAlignment.Left;
                    btn.Content = i.ToString("00") + ":00"; btn.Tag = i.ToString(); btn.Width = 75; btn.Height = 23;
                    btn.Focusable = false;
                    ur.stackValori.Children.Add(btn);
                    ntesta = new TextBlock(); ntesta.Width = 7; ntesta.Text = " "; ur.stackValori.Children.Add(ntesta);
                    // The technician mark for an hour comes from the first reading found at
                    // DataOraria and that hour, whatever bridator cell. The cell filter is applied only
                    // to the inputs below.
                    Depositotemperature nt = ListaDepositoTemperature.FirstOrDefault(x => x.DataRilevazioneTemperatura == DataOraria && x.OraRilevazioneTemperatura == to);
                    btn = new Button();
                    btn.HorizontalAlignment = HorizontalAlignment.Left;
                    if (nt != null && string.IsNullOrEmpty(nt.SiglaTecnico) == false) btn.Content = nt.SiglaTecnico;
                    btn.Tag = i.ToString("00"); btn.Width = 25; btn.Height = 23; btn.Click += InserimentoTecnicoOrario; btn.Focusable = false;
                    ur.stackValori.Children.Add(btn);
                    ntesta = new TextBlock(); ntesta.Width = 7; ntesta.Text = " "; ur.stackValori.Children.Add(ntesta);
                    foreach (Deposito td in ListaDepositiTemperature)
                    {
                        ntext = new TextBox();
                        ntext.Tipo = TipoTexbox.DECIMALE;
                        // A blank reading is created for every cell and hour that has none. This
                        // makes all 24 × cells inputs bindable. These in-memory rows are part of
                        // what AggiornaRaggruppamento passes to the provider.
                        Depositotemperature nt1 = ListaDepositoTemperature.FirstOrDefault(x => x.IdDeposito == td.Id && x.DataRilevazioneTemperatura == DataOraria && x.OraRilevazioneTemperatura == to);
                        if (nt1 == null)
                        {
                            nt1 = new Depositotemperature();
                            nt1.IdDeposito = td.Id; nt1.DataRilevazioneTemperatura = DataOraria; nt1.OraRilevazioneTemperatura = to;
                            ListaDepositoTemperature.Add(nt1);
                        }
                        if (!DepositoOperativo(nt1.IdDeposito, nt1.DataRilevazioneTemperatura.Date))
                        {
                            ntesta = new TextBlock(); ntesta.Width = 50; ntesta.Text = "====="; ntesta.TextAlignment = TextAlignment.Center; ur.stackValori.Children.Add(ntesta);
                        }
                        else
                        {
                            ntext.CifreIntere = 2;
                            ntext.CifreDecimali = 2;
                            ntext.Focusable = true;
                            ImpostaBinding(ntext, nt1);
                            ntext.Height = 23; ntext.Width = 50; ntext.Tag = nt1.Id;
                            ntext.PreviewMouseRightButtonDown += T_MouseRightButtonDown;
                            ntext.PreviewKeyDown += OnTextBoxKeyDown;
                            if (nt1.swManutenzione == true) ntext.Background = Brushes.Red;
                            ur.stackValori.Children.Add(ntext);
                        }
                        ntesta = new TextBlock(); ntesta.Width = 10; ntesta.Text = "°"; ur.stackValori.Children.Add(ntesta);
                    }
                    UCHT.stackTemperature.Children.Add(ur);
                }
            }
        }
        private void T_MouseRightButtonDown(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            Controlli.TextBox tt = sender as Controlli.TextBox;
            if (tt != null)
            {
                // The reading is found by the Id stored in the Tag. Blank rows added during the
                // build share the same Id value, so FirstOrDefault returns the first of them.
                Int32 id = Convert.ToInt32(tt.Tag);
                Depositotemperature nt = ListaDepositoTemperature.FirstOrDefault(x => x.Id == id);
                // A right click toggles the maintenance mark and repaints the box to match: red
                // when marked, white when cleared.
                if (nt.swManutenzione == true) { nt.swManutenzione = false; tt.Background = Brushes.White;  }
                else { nt.swManutenzione = true; tt.Background = Brushes.Red; }
            }
        }
        private void OnTextBoxKeyDown(object sender, System.Windows.Input.KeyEventArgs e)
        {
            if (e.Key == System.Windows.Input.Key.Enter)
            {
                
                FrameworkElement feSource = e.OriginalSource as FrameworkElement;
                // This repeats the outer Enter check.
                if (e.Key == System.Windows.Input.Key.Enter)
                {
                    // Marking the key handled stops Enter reaching the box. Focus moves to the
                    // next control, and since the buttons are not focusable, it goes to the next
                    // input.
                    e.Handled = true;
                   feSource.MoveFocus(new System.Windows.Input.TraversalRequest(System.Windows.Input.FocusNavigationDirection.Next));
                }
            }
        }
        void ImpostaBinding(Controlli.TextBox t, Depositotemperature dt)
        {
            System.Windows.Data.Binding btime = new System.Windows.Data.Binding();
            btime.Source = dt;
            btime.Path = new PropertyPath("Temperatura");
            btime.ConverterCulture = System.Threading.Thread.CurrentThread.CurrentCulture;
            // This writes "," into the NumberFormat of the culture object taken from the current
            // thread. The binding therefore formats and parses the temperature with a comma
            // decimal separator.
            btime.ConverterCulture.NumberFormat.NumberDecimalSeparator = ",";
            t.SetBinding(Controlli.TextBox.TextProperty, btime);
        }
        
        internal void AggiornaRaggruppamento()
        {
            provider.AggiornaRaggruppamento(ListaDepositoTemperature);
            // The grid is reloaded after saving so it reflects what the provider stored.
            CaricaRaggruppamento();
        }
        void CancellaGiorno(object sender, RoutedEventArgs e)
        {
            Button btn = sender as Button;
            // The Tag holds the day as written by ToShortDateString when the row was built.
            // Characters 0-1 are taken as the day, 3-4 as the month and 6-9 as the year, so this
            // only works for a dd?MM?yyyy short date pattern. For example, "07/03/2024" gives 7
            // March 2024.
            DateTime tg = new DateTime(Convert.ToInt32(((string)btn.Tag).Substring(6, 4)), Convert.ToInt32(((string)btn.Tag).Substring(3, 2)), Convert.ToInt32(((string)btn.Tag).Substring(0, 2)));
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            provider.CancellaTemperature(ListaDepositiTemperature, tg);
            CaricaRaggruppamento();
        }
        void CancellaGiornoOrario(object sender, RoutedEventArgs e)
        {
            Button btn = sender as Button;
            TimeSpan to = new TimeSpan(Convert.ToInt32((string)btn.Tag),0,0);
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            provider.CancellaTemperature(ListaDepositiTemperature, DataOraria, to);
            CaricaRaggruppamento();
        }
        void DuplicaGiorno(object sender, RoutedEventArgs e)
        {
            Button btn = sender as Button;
            // The date is recovered from the Tag with the same fixed positions as in
            // CancellaGiorno, so it depends on the same dd?MM?yyyy short date pattern.
            DateTime tg = new DateTime(Convert.ToInt32(((string)btn.Tag).Substring(6, 4)), Convert.ToInt32(((string)btn.Tag).Substring(3, 2)), Convert.ToInt32(((string)btn.Tag).Substring(0, 2)));
            if (MessageBox.Show("Confermi la duplicazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            provider.DuplicaTemperature(ListaDepositiTemperature, tg);
            CaricaRaggruppamento();
        }
    }
}
