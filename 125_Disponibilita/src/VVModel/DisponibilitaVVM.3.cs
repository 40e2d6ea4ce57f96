/*
 * Builds the availability calendar view in code, as WPF elements added to uccalendario from the
 * loaded lists. disegnadisponibilita first draws the month and day header, then stacks titled
 * sections in a fixed order: overall availability, availability by room type, allotments (by
 * contract or by room type), series contracts, and other resources. Each section is a
 * ContenitoreDati. Its side column holds the row labels, and its data panel holds one vertical
 * StackPanel per day, so the n-th cell of every day column has to line up with the n-th label. All
 * sections share LarghezzaCoefficiente and AltezzaCoefficiente as the cell size and the 150-pixel
 * side width. Periods longer than 40 days add horizontal scrollers, and scrolla handles the mouse
 * wheel on the panels.
 */
using System.Collections.ObjectModel;
using Controlli;
using Disponibilita.ControlliDisponibilita;
using Disponibilita.Model;
using Libreria;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using System.Printing;
using System.Reflection;
using System.Security.Policy;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;
using System.Windows.Media.Imaging;
using System.Windows.Xps;
using System.Windows.Xps.Packaging;
using System.Xml.Linq;
using Companies = Disponibilita.Model.Companies;
using Image = System.Windows.Controls.Image;
using File = System.IO.File;
using FontFamily = System.Windows.Media.FontFamily;
using System.IO;

namespace Disponibilita.VVModel
{
    public partial class DisponibilitaVVM : ZENRELORModel
    {
        /// <summary>
        /// The view is rebuilt from scratch on each call: the header stacks and stkVisualizzazione
        /// are cleared first, so drawing again does not add a second copy of every column.
        /// </summary>
        private void disegnadisponibilita()
        {

            // The check comes before any clearing, so when the overall list is not loaded the view
            // already on screen stays as it is.
            if (ListaDisponibilita == null) return;
            // grdTotali is hidden and emptied here, and nothing in this method fills it again.
            if (grdTotali != null && grdTotali.Children != null)
            {
                grdTotali.Visibility = System.Windows.Visibility.Hidden;
                grdTotali.Children.Clear();
            }
            // The font size is set before the two coefficients are computed. They give the width
            // of one day column and the height of one row, and every cell built below uses them.
            dimensionefont = 8;
            AltezzaCoefficiente = calcolaaltezzacoefficiente();
            LarghezzaCoefficiente = calcolalarghezzacoefficiente();
            UCCalendario.stkGiorno.Children.Clear();
            UCCalendario.stkMese.Children.Clear();
            // The 150 here matches cont.SetWidthLaterale(150) and the +150 in larghezza, so
            // headers, labels and day columns start at the same horizontal offset.
            uccalendario.SetLateraleWidth(150);
            double lunghezzamese;
            // The first month counts days from DataInizio.Day through month end, inclusive. For
            // DataInizio on 20 January that is 31 - 20 + 1 = 12 days, so its label is 12 column
            // widths long.
            int rimanenti = DateTime.DaysInMonth(DataInizio.Year, DataInizio.Month) - DataInizio.Day + 1;
            lunghezzamese = rimanenti * LarghezzaCoefficiente;
            aggiungidescrizionigiorni(rimanenti, datainizio);
            UCCalendario.stkMese.Children.Add(crealabel(DataInizio.Year , DataInizio.Month , lunghezzamese));
            // Days still to place in later months. With giornidisponibilita 30 and 12 days in
            // January, giorni = 31 - 12 = 19, and February gets a 19-day label. If the first month
            // alone already covers the period, giorni is zero or negative and the loop is skipped.
            // For example, 1 January with 10 days gives 31 - 31... that is rimanenti 31 and giorni
            // -20, and the January label keeps its full 31 widths.
            int giorni = provider.giornidisponibilita+1 - rimanenti;
            int mesecorrente = DataInizio.Month;
            int annocorrente = DataInizio.Year;
            while (giorni > 0)
            {
                // Month and year roll over by hand, so a period that starts in December moves on
                // to January of the next year.
                mesecorrente += 1;
                if (mesecorrente > 12)
                {
                    mesecorrente = 1;
                    annocorrente += 1;
                }
                int giornidelmese = DateTime.DaysInMonth(annocorrente, mesecorrente);
                // The comparison is strict. A month exactly as long as the remaining days goes to
                // the else branch, which subtracts it down to zero and ends the loop just the
                // same.
                if (giornidelmese > giorni)
                {
                    lunghezzamese = giorni * LarghezzaCoefficiente;
                    aggiungidescrizionigiorni(giorni, new DateTime(annocorrente, mesecorrente, 1) );
                    giorni = 0;
                }
                else
                {
                    lunghezzamese = giornidelmese * LarghezzaCoefficiente;
                    giorni -= giornidelmese;
                    aggiungidescrizionigiorni(giornidelmese,new DateTime(annocorrente, mesecorrente, 1) );
                }
                // The month strip height is set only here, so it changes only when at least one
                // month after the first is added.
                UCCalendario.stkMese.Height = AltezzaCoefficiente;
                UCCalendario.stkMese.Children.Add(crealabel(annocorrente, mesecorrente, lunghezzamese));
            }
            uccalendario.stkVisualizzazione.Children.Clear();

            // Above 40 days the calendar header gets a scroller sized from the day count and
            // column width. Shorter periods are laid out at full width with no scrolling.
            if (provider.giornidisponibilita > 40)
                uccalendario.ImpostaScroller(provider.giornidisponibilita, LarghezzaCoefficiente);

            // Container for the overall availability section: the side labels go into stkLaterale
            // and one column per record goes into stkDati.
            var cont = new ContenitoreDati();
            cont.SetWidthLaterale(150);
            cont.HorizontalAlignment = HorizontalAlignment.Left;
            cont.Width = uccalendario.Width - 100;
            if (provider.giornidisponibilita > 40)
            {
                cont.ImpostaScroller(provider.giornidisponibilita, larghezzacoefficiente);
                cont.Scroller.ScrollChanged += Scroller_ScrollChanged;
            }

            cont.Width = uccalendario.Width - 100;

            var latrd = new DisponibilitaLaterale();
            // Each optional row in the side column appears only if bridator quantity adds up to more
            // than zero over the whole period. AggiungiDisponibilita is expected to emit the same
            // optional cells, so the labels and the day columns stay aligned.
            swallotmentgarantite = ListaDisponibilita.Sum(x => x.AllotmentGarantite) > 0;
            swopzione = ListaDisponibilita.Sum(x => x.CamereOpzioni) > 0;
            swallotment = ListaDisponibilita.Sum(x => x.CamereAllotment) > 0;
            swattesa = ListaDisponibilita.Sum(x => x.ListaAttesa) > 0;
            swchiuse = ListaDisponibilita.Sum(x => x.CamereChiuse) > 0;
            swserie = ListaDisponibilita.Sum(x => x.CamereSerie) > 0;

            // The labels are added top to bottom in the same order in which each day column stacks
            // its cells, so the order here and the cells built by AggiungiDisponibilita have to
            // change together.
            latrd.stkVisualizza.Children.Add(Nuovoelemento("TOT. CAMERE"));
            if (swchiuse)
                latrd.stkVisualizza.Children.Add(Nuovoelemento("CHIUSE"));
            latrd.stkVisualizza.Children.Add(Nuovoelemento("CONFERMATE INDIV."));
            latrd.stkVisualizza.Children.Add(Nuovoelemento("CONFERMATE GRUPPI"));

            // Extra confirmed-booking rows appear only for certain licence codes in
            // InfoGlobali.LicenzaUso. The codes are compared as strings.
            if (InfoGlobali.LicenzaUso == "23" || InfoGlobali.LicenzaUso == "904")
            {
                latrd.stkVisualizza.Children.Add(Nuovoelemento("CONFERMATE ALLOT."));
            }

            if (InfoGlobali.LicenzaUso == "463")
            {
                latrd.stkVisualizza.Children.Add(Nuovoelemento("CONFERMATE TUI"));
                latrd.stkVisualizza.Children.Add(Nuovoelemento("CONFERMATE TOP FLIGHT"));
            }

            latrd.stkVisualizza.Children.Add(Nuovoelemento("CAMERE DISPONIBILI", Brushes.Lavender));
            // The occupancy percentage row is left out for two licence codes and shown for all
            // others.
            if(InfoGlobali.LicenzaUso != "160" && InfoGlobali.LicenzaUso != "92")
                latrd.stkVisualizza.Children.Add(Nuovoelemento("% OCCUPAZIONE"));
            if (swallotmentgarantite)
            {

                latrd.stkVisualizza.Children.Add(Nuovoelemento("ALLOTMENT GARANTITE"));
                latrd.stkVisualizza.Children.Add(Nuovoelemento("SALDO GARANTITO", Brushes.Lavender));
            }
            if(swopzione) 
                latrd.stkVisualizza.Children.Add(Nuovoelemento("OPZIONE"));
            if(swallotment) 
                latrd.stkVisualizza.Children.Add(Nuovoelemento("ALLOTMENT"));
            if (swserie)
                latrd.stkVisualizza.Children.Add(Nuovoelemento("SERIE"));
            // The balance row appears when at least one of option, allotment or series has any
            // rooms. It does not depend on the guaranteed allotment row, which has its own balance
            // line above.
            if(swopzione || swallotment || swserie) 
                latrd.stkVisualizza.Children.Add(Nuovoelemento("SALDO", Brushes.Lavender));
            if(swattesa) 
                latrd.stkVisualizza.Children.Add(Nuovoelemento("LISTA D'ATTESA"));
            
            cont.stkLaterale.Children.Add(latrd);
            // One column is built per record, sorted by date. The number of columns therefore
            // follows the number of records in ListaDisponibilita, not giornidisponibilita.
            foreach (var disp in ListaDisponibilita.OrderBy(x => x.Data))
            {
                cont.stkDati.Children.Add(AggiungiDisponibilita(disp));
            }
            if (provider.giornidisponibilita > 40)
            {
                cont.ImpostaScroller(provider.giornidisponibilita, LarghezzaCoefficiente);
                cont.Scroller.ScrollChanged += Scroller_ScrollChanged;
            }

            // Both the labels and the data react to the mouse wheel through the same scrolla
            // handler. Every later section wires the same handler.
            cont.stkDati.MouseWheel += scrolla;
            cont.stkLaterale.MouseWheel += scrolla;

            uccalendario.stkVisualizzazione.Children.Add(cont);
            // corrente is reused as the day cursor by every later section and is reset to
            // DataInizio before each day loop.
            var corrente = DataInizio;
            Controlli.TextBlockTitolo testo = new TextBlockTitolo();
            // Full width of one section row: all day columns plus the 150-pixel side column. For
            // example, with a 30-pixel column and 60 days it is 30 * 60 + 150 = 1950.
            var larghezza = larghezzacoefficiente * provider.giornidisponibilita + 150;
            var dockPanel = new DockPanel();
            dockPanel.Margin = new Thickness(0,0,0,0);
            dockPanel.HorizontalAlignment = HorizontalAlignment.Stretch;
            // The title leaves 20 pixels for the 20-pixel collapse button docked at its left.
            testo.Width = larghezza - 20;
            var immagine = new BitmapImage();
            immagine.BeginInit();
            // The collapse icon is read from an embedded resource in this assembly. The same
            // BitmapImage is reused for every collapse button in the later sections.
            immagine.StreamSource = this.GetType().Assembly.GetManifestResourceStream("Disponibilita.images.collapse.png");
            immagine.EndInit();
            testo.Text = "DISPONIBILITA' PER TIPOLOGIA";
            
            Button btn = new Button();
            btn.Width = 20;
            btn.Height = 20;
            btn.Click+= btncollapstip_Click;
            btn.Content= new Image() { Source= immagine};
            dockPanel.Children.Add(btn);
            dockPanel.Children.Add(testo);
            
            uccalendario.stkVisualizzazione.Children.Add(dockPanel);
            // The room-type section container is kept in a field, not a local.
            datidispontipologia = new ContenitoreDati();
            datidispontipologia.stkLaterale.MouseWheel += scrolla;
            datidispontipologia.stkDati.MouseWheel += scrolla;
            if (provider.giornidisponibilita > 40)
            {
                datidispontipologia.ImpostaScroller(provider.giornidisponibilita, larghezzacoefficiente);
                datidispontipologia.Scroller.ScrollChanged += Scroller_ScrollChanged;
            }
            datidispontipologia.HorizontalAlignment = HorizontalAlignment.Left;
            var laterale = new DisponibilitaLaterale();
            int contacamere=0;
            // Only room types with Tipo "C" and a non-null description are listed. When a room
            // type is selected, only that one appears. An empty description still passes the
            // filter but gets no label.
            foreach (var tip in ListaTipologie.Where(x => x.Tipo== "C" && x.Descrizione!=null))
            {
                if (TipologiaCorrente == null || TipologiaCorrente.Id == tip.Id )
                {
                    if (!string.IsNullOrEmpty(tip.Descrizione))
                        laterale.stkVisualizza.Children.Add(Nuovoelemento(tip.Codice, 10, tip.Descrizione));
                    contacamere++;
                }
                    
            }
            datidispontipologia.stkLaterale.Children.Add(laterale);
      
            // The bound is inclusive, so this builds exactly giornidisponibilita columns. For
            // example, 30 days run from DataInizio to DataInizio plus 29.
            for (;corrente<=DataInizio.AddDays(provider.giornidisponibilita-1); corrente = corrente.AddDays(1))
            {
                // Records are matched to the day by exact DateTime equality, so a Data that
                // carries a time of day never matches a column.
                var disptip = new ObservableCollection<DisponibilitaTipologie>(ListaDisponibilitaTipologie.Where(x => x.Data == corrente));
                // The per-day rows are filtered to the chosen room type in the same way as the
                // labels, so each cell sits next to bridator label.
                if(TipologiaCorrente!=null) disptip = new ObservableCollection<DisponibilitaTipologie>(disptip.Where(x=>x.Tipologia.Id== TipologiaCorrente.Id));

                var col = new ObservableCollection<DisponibilitaTipologie>(disptip);
                // NuovaDisponibilitaTipologia turns the day's room-type records into one vertical
                // column of cells.
                StackPanel pann = NuovaDisponibilitaTipologia(col);

                datidispontipologia.stkDati.Children.Add(pann);
            }
            uccalendario.stkVisualizzazione.Children.Add(datidispontipologia);

            // Both the allotment section and the series contract section below are drawn only when
            // at least one allotment row exists.
            if (listaallotment != null && listaallotment.Count > 0)
            {

                // Total rows carry Id -999. Totals left over from an earlier draw are removed
                // first so they are not counted or shown twice. ToList takes a snapshot, so
                // removing items does not change the sequence being walked.
                var eliminaidUno = listaallotment.Where(x => x.Id == -999).ToList();
                foreach (var item in eliminaidUno)
                {
                    listaallotment.Remove(item);
                }
                Allotment totale = null;
                ObservableCollection<Allotment> totali = new ObservableCollection<Allotment>();
                // Allotment rows are grouped either by contract description (swordinetipologia
                // false) or by room type code (true). Each group gets a TOTALE row built the same
                // way.
                if (!swordinetipologia)
                {
                    // The list is rebuilt without series rows and own allotments, and sorted with
                    // Descrizione first. All rows of one contract are then adjacent, and a change
                    // of Descrizione marks the start of a new group.
                    listaallotment = new ObservableCollection<Allotment>(ListaAllotment.Where(x => x.swSerie != true && x.swProprioAllotment != true).OrderBy(x => x.Descrizione).ThenBy(x => x.Ordine).ThenBy(x => x.Tipologia));
                    var tipologiacurrent = string.Empty;

                    foreach (var item in listaallotment)
                    {
                        // A new group starts a total row. Id -999 marks it as a total, Descrizione
                        // is always "TOTALE", and Tipologia holds the group key, which the
                        // insertion step below matches on.
                        if (item.Descrizione != tipologiacurrent)
                        {
                            tipologiacurrent = item.Descrizione;
                            totale = new Allotment();
                            totali.Add(totale);
                            totale.Descrizione = "TOTALE";
                            totale.Id = -999;
                            totale.Tipologia = item.Descrizione;
                            totale.Dati = new List<DatiAllotment>();
                        }

                        // Totals are kept per date. For example, two rows of one group with 5 and
                        // 3 rooms on the same day give a total of 8 for that day.
                        foreach (var dato in item.Dati)
                        {
                            var trovato = totale.Dati.FirstOrDefault(x => x.Data == dato.Data);
                            if (trovato == null)
                            {
                                trovato = new DatiAllotment();
                                trovato.Data = dato.Data;
                                trovato.NumeroCamere = 0;
                                totale.Dati.Add(trovato);
                            }
                            // Only positive counts are added. A row with a null or zero count
                            // still creates a zero entry for its date, so the total has a cell on
                            // every day that any row of the group has.
                            if (dato.NumeroCamere > 0)
                                trovato.NumeroCamere = FunzioniNumeriche.AggiungiValore(trovato.NumeroCamere, dato.NumeroCamere);
                        }
                    }
                    foreach (var item in totali)
                    {
                        // Each total goes right after the last row of bridator group. The position is
                        // looked up in ListaAllotment rather than in the sorted local list. Totals
                        // are inserted in order, and each insert moves every later row down by
                        // one.
                        int position = ListaAllotment.IndexOf(ListaAllotment.LastOrDefault(x => x.Descrizione == item.Tipologia));
                        listaallotment.Insert(position + 1, item);
                    }
                }
                else
                {
                    // In room-type order the list is not filtered, and it is sorted by Ordine
                    // first, then by room type and description.
                    listaallotment = new ObservableCollection<Allotment>(listaallotment.OrderBy(x => x.Ordine)
                        .ThenBy(x => x.Tipologia).ThenBy(x=>x.Descrizione ));
                    string tipologiacurrent = string.Empty;

                    foreach (var item in listaallotment)
                    {
                        // Rows missing a room type code get it from ListaTipologie by IdTipologia
                        // before the code is compared for grouping.
                        if(item.Tipologia==null && item.IdTipologia!=0)
                            item.Tipologia= ListaTipologie.FirstOrDefault(x=>x.Id== item.IdTipologia).Codice;
                        if (item.Tipologia != tipologiacurrent)
                        {
                            tipologiacurrent = item.Tipologia;
                            totale = new Allotment();
                            totali.Add(totale);
                            totale.Descrizione = "TOTALE";
                            totale.Id = -999;
                            totale.Tipologia = item.Tipologia;
                            totale.Dati = new List<DatiAllotment>();
                        }

                        foreach (var dato in item.Dati)
                        {
                            var trovato = totale.Dati.FirstOrDefault(x => x.Data == dato.Data);
                            if (trovato == null)
                            {
                                trovato = new DatiAllotment();
                                trovato.Data = dato.Data;
                                trovato.NumeroCamere = 0;
                                totale.Dati.Add(trovato);
                            }
                            if (dato.NumeroCamere > 0)
                                trovato.NumeroCamere =
                                    FunzioniNumeriche.AggiungiValore(trovato.NumeroCamere, dato.NumeroCamere);
                        }
                    }

                    foreach (var item in totali)
                    {
                        // Here the last row of each group is found by room type code instead of by
                        // description, because that is the grouping key in this branch.
                        int position = ListaAllotment.IndexOf(ListaAllotment.LastOrDefault(x => x.Tipologia == item.Tipologia));
                        listaallotment.Insert(position + 1, item);
                    }
                }



                // Header for the allotment section. Its title names the current grouping.
                var dockPanelAll = new DockPanel();
                dockPanelAll.Margin = new Thickness(0, 0, 0, 0);
                dockPanelAll.HorizontalAlignment = HorizontalAlignment.Stretch;
                TextBlockTitolo testoAll = new TextBlockTitolo();
                // The title leaves 40 pixels for two 20-pixel buttons: collapse and change order.
                testoAll.Width = larghezza - 40;
                testoAll.Text = "DISPONIBILITA' PER ALLOTMENT";
                if (!swordinetipologia)
                    testoAll.Text += " PER CONTRATTO";
                else
                    testoAll.Text += " PER TIPOLOGIA";

                testoAll.Margin = new Thickness(0, 0, 0, 0);
                testoAll.HorizontalAlignment = HorizontalAlignment.Stretch;

                Button btnall = new Button();
                btnall.Width = 20;
                btnall.Height = 20;
                btnall.Click += btncollapsallotment_Click;
                Button btnord = new Button();
                btnord.Width = 20;
                btnord.Height = 20;
                btnord.Click += btncambiaord_Click;
                btnall.Content = new Image() { Source = immagine };
                var imm = new BitmapImage();
                imm.BeginInit();
                imm.StreamSource = this.GetType().Assembly.GetManifestResourceStream("Disponibilita.images.cambiapren.png");
                imm.EndInit();
                btnord.Content = new Image() { Source = imm };
                dockPanelAll.Children.Add(btnall);
                dockPanelAll.Children.Add(btnord);
                // Room-type order adds a third button that collapses the detail rows, so the title
                // gives up another 20 pixels.
                if (swordinetipologia)
                {
                    Button btnsub = new Button();
                    btnsub.Width = 20;
                    btnsub.Height = 20;
                    btnsub.Content = new Image() { Source = immagine };
                    btnsub.Click += btncollapsdettaglioallotment_Click;
                    dockPanelAll.Children.Add(btnsub);
                    testoAll.Width -= 20;
                }
                dockPanelAll.Children.Add(testoAll);

                if (provider.giornidisponibilita > 40)
                    dockPanelAll.VerticalAlignment = VerticalAlignment.Stretch;
                uccalendario.stkVisualizzazione.Children.Add(dockPanelAll);

                // Allotment section container, kept in a field.
                datiallotment = new ContenitoreDati();
                datiallotment.stkDati.MouseWheel += scrolla;
                datiallotment.stkLaterale.MouseWheel += scrolla;
                if (provider.giornidisponibilita > 40)
                {
                    datiallotment.ImpostaScroller(provider.giornidisponibilita, larghezzacoefficiente);
                    datiallotment.Scroller.ScrollChanged += Scroller_ScrollChanged;
                }

                var laterall = new DisponibilitaLaterale();
                // Every non-total row gets its Tipologia set to the code of its room type. The
                // side column shows this code in a 40-pixel cell.
                foreach (var item in ListaAllotment.Where(x => x.Id != -999))
                {
                    item.Tipologia = ListaTipologie.FirstOrDefault(x => x.Id == item.IdTipologia).Codice;
                }

                // The label loop and the day loop below use the same filter and the same skip
                // test, so labels and cells stay in the same order.
                foreach (var item in ListaAllotment.Where(x => x.swSerie != true && x.swProprioAllotment != true))
                {
                    // Taken case by case, this reduces to: swordinetipologia and
                    // swriducidettaglioallotment both true, and the row is not a total. So in
                    // room-type order with reduced detail, only the TOTALE rows are shown.
                    if (swordinetipologia && (swriducidettaglioallotment || !swordinetipologia) && item.Id!=-999)
                        continue;
                    var panel = new StackPanel();
                    panel.Orientation = Orientation.Horizontal;
                    DockPanel inse;
                    // Totals normally stand out in light gray. When only totals are shown they are
                    // drawn white, like ordinary rows.
                    var coloretot = Brushes.LightGray;
                    if (swordinetipologia && swriducidettaglioallotment)
                        coloretot=Brushes.White;
                    if(item.Id==-999)
                    {
                        if (swordinetipologia && swriducidettaglioallotment)
                            inse = Nuovoelemento(item.Tipologia, (SolidColorBrush)coloretot, HorizontalAlignment.Left) as DockPanel;
                        else
                            inse = Nuovoelemento(item.Tipologia, Brushes.LightGray, HorizontalAlignment.Left) as DockPanel;
                    }
                    else
                        inse = Nuovoelemento(item.Tipologia, HorizontalAlignment.Left) as DockPanel;
                    inse.Width = 40;
                    panel.Children.Add(inse);
                    if (item.Id == -999)
                    {
                        // The TOTALE text of a total row is aligned right, and the whole row takes
                        // the total colour.
                        panel.Children.Add(Nuovoelemento(item.Descrizione, (SolidColorBrush)coloretot, HorizontalAlignment.Right));
                        inse.Background = coloretot;
                        panel.Background = coloretot;
                    }else
                        panel.Children.Add(Nuovoelemento(item.Descrizione, HorizontalAlignment.Left));

                    laterall.stkVisualizza.Children.Add(panel);
                }

                // Inclusive bound, the same as the room-type section: one column for each of the
                // giornidisponibilita days.
                corrente = DataInizio;
                while (corrente <= DataInizio.AddDays(provider.giornidisponibilita - 1))
                {
                    StackPanel nuovo = new StackPanel();
                    nuovo.Orientation = Orientation.Vertical;

                    foreach (var item in ListaAllotment.Where(x => x.swSerie != true && x.swProprioAllotment != true))
                    {
                        if (swordinetipologia && (swriducidettaglioallotment || !swordinetipologia) && item.Id != -999)
                            continue;
                        var trovato = item.Dati.FirstOrDefault(x => x.Data == corrente);
                        // No cell is added when a row has no entry for a day, so every row needs
                        // an entry for every day or the cells below it move up. A null room count
                        // still gets an empty cell so it keeps bridator place.
                        if (trovato != null)
                        {
                            if (trovato.NumeroCamere == null)
                            {

                                Border bordo = new Border();
                                bordo.Background = Brushes.White;
                                bordo.BorderThickness = new Thickness(1);
                                bordo.BorderBrush = Brushes.LightGray;
                                bordo.Width = LarghezzaCoefficiente;
                                bordo.Height = AltezzaCoefficiente;
                                TextBlock testonew2 = new TextBlock();
                                testonew2.Background = Brushes.Transparent;
                                testonew2.HorizontalAlignment = HorizontalAlignment.Center;
                                bordo.Child = testonew2;
                                nuovo.Children.Add(bordo);
                            }
                            else
                            {
                                if (item.Id == -999)
                                {
                                    var colore = Brushes.LightGray;
                                    if(swordinetipologia && swriducidettaglioallotment)
                                        colore = Brushes.White;
                                    // Total cells use the same colour rule as their labels, so a
                                    // total row reads as one band across the calendar.
                                    nuovo.Children.Add(NuovoAllotment(trovato.NumeroCamere.ToString(),
                                        (SolidColorBrush)colore));
                                }
                                else
                                {
                                    // The extra text appears only when the day has loaded or used
                                    // rooms. For example, 4 loaded and 2 used gives "Ctr. 4 -
                                    // util. 2". When both are zero no text is passed.
                                    string fatti = null;
                                    if (trovato.Caricate != 0 || trovato.Utilizzate != 0)
                                        fatti = "Ctr. " + trovato.Caricate + " - util. " + trovato.Utilizzate;
                                    nuovo.Children.Add(NuovoAllotment(trovato.NumeroCamere.ToString(), fatti));
                                }

                            }
                        }
                    }

                    corrente = corrente.AddDays(1);
                    datiallotment.stkDati.Children.Add(nuovo);
                }

                datiallotment.stkLaterale.Children.Add(laterall);
                uccalendario.stkVisualizzazione.Children.Add(datiallotment);
                datiserie = new ContenitoreDati();
                if (provider.giornidisponibilita > 40)
                {
                    datiserie.ImpostaScroller(provider.giornidisponibilita, larghezzacoefficiente);
                    datiserie.Scroller.ScrollChanged += Scroller_ScrollChanged;
                }

                var dockPanelSerie = new DockPanel();
                dockPanelSerie.Margin = new Thickness(0, 0, 0, 0);
                dockPanelSerie.HorizontalAlignment = HorizontalAlignment.Stretch;
                TextBlockTitolo testoSerie = new TextBlockTitolo();
                testoSerie.Width = larghezza - 20;
                testoSerie.Text = "DISPONIBILITA' PER CONTRATTI DI SERIE";
                testoSerie.Margin = new Thickness(0, 0, 0, 0);
                testoSerie.HorizontalAlignment = HorizontalAlignment.Stretch;
                btnall = new Button();
                btnall.Width = 20;
                btnall.Height = 20;
                btnall.Click += btncollapsserie_Click;
                btnall.Content = new Image() { Source = immagine };
                dockPanelSerie.Children.Add(btnall);
                dockPanelSerie.Children.Add(testoSerie);
                uccalendario.stkVisualizzazione.Children.Add(dockPanelSerie);
                laterall = new DisponibilitaLaterale();
                datiserie = new ContenitoreDati();
                var strp = new StackPanel();
                // Series contracts are listed once each, by Id, in contract name order. The same
                // list drives both the labels and the cells, so their order matches.
                var distserie =
                    new ObservableCollection<int>(ListaDatiSerie.OrderBy(x => x.Contratto)
                        .Select(x => x.IdContratto).Distinct());
                foreach (var idcontratto in distserie)
                {
                    string nomec = ListaDatiSerie.FirstOrDefault(x => x.IdContratto == idcontratto).Contratto;

                    strp.Orientation = Orientation.Vertical;
                    // Each contract takes two label rows, ATT. then SCAD. Each day adds its cells
                    // in that same order, Attive then Scadute.
                    var bl = Nuovoelemento("ATT.", 100, nomec);
                    strp.Children.Add(bl);
                    var sc = Nuovoelemento("SCAD.", 100, nomec);
                    strp.Children.Add(sc);
                }

                if (provider.giornidisponibilita > 40)
                    strp.VerticalAlignment = VerticalAlignment.Stretch;
                laterall.stkVisualizza.Children.Add(strp);
                datiserie.stkLaterale.Children.Add(laterall);


                corrente = DataInizio;
                // This bound is strict, so the loop stops one day before the inclusive loops
                // above. With giornidisponibilita 30 it builds 29 columns.
                for (;
                     corrente < DataInizio.AddDays(provider.giornidisponibilita - 1);
                     corrente = corrente.AddDays(1))
                {
                    StackPanel nuovo = new StackPanel();
                    nuovo.Orientation = Orientation.Vertical;


                    foreach (var idcontratto in distserie)
                    {
                        var dato = ListaDatiSerie.FirstOrDefault(x => x.IdContratto == idcontratto && x.Data == corrente);
                        // A day with no data for a contract still gets two blank cells, so the
                        // rows of the contracts below stay level with their labels.
                        if (dato == null)
                        {
                            for (int i = 0; i < 2; i++)
                            {
                                Border bordo = new Border();
                                bordo.Background = Brushes.White;
                                bordo.BorderThickness = new Thickness(1);
                                bordo.BorderBrush = Brushes.LightGray;
                                bordo.Width = LarghezzaCoefficiente;
                                bordo.Height = AltezzaCoefficiente;
                                TextBlock testonew2 = new TextBlock();
                                testonew2.Background = Brushes.Transparent;
                                testonew2.HorizontalAlignment = HorizontalAlignment.Center;

                                bordo.Child = testonew2;
                                nuovo.Children.Add(bordo);
                            }
                        }
                        else
                        {
                            nuovo.Children.Add(NuovoAllotment(dato.Attive.ToString()));
                            nuovo.Children.Add(NuovoAllotment(dato.Scadute.ToString()));
                        }

                    }
                    datiserie.stkDati.Children.Add(nuovo);
                }

                if (provider.giornidisponibilita > 40)
                    datiserie.Scroller.HorizontalScrollBarVisibility = ScrollBarVisibility.Visible;
                datiserie.stkDati.MouseWheel += scrolla;
                datiserie.stkLaterale.MouseWheel += scrolla;

                uccalendario.stkVisualizzazione.Children.Add(datiserie);
            }

            // Other resources have their own section, drawn whenever that list has entries,
            // whatever the state of the allotments.
            if (ListaAltreRisore != null && ListaAltreRisore.Count > 0)
            {
                datialtrerisorse = new ContenitoreDati();
                var dockPanelSerie = new DockPanel();
                dockPanelSerie.Margin = new Thickness(0, 0, 0, 0);
                dockPanelSerie.HorizontalAlignment = HorizontalAlignment.Stretch;
                TextBlockTitolo testoSerie = new TextBlockTitolo();
                testoSerie.Width = larghezza - 20;
                testoSerie.Text = "DISPONIBILITA' ALTRE RISORSE";
                testoSerie.Margin = new Thickness(0, 0, 0, 0);
                testoSerie.HorizontalAlignment = HorizontalAlignment.Stretch;
                var btnall = new Button();
                btnall.Width = 20;
                btnall.Height = 20;
                btnall.Click += btncollapsaltrerisorse_Click;
                btnall.Content = new Image() { Source = immagine };
                dockPanelSerie.Children.Add(btnall);
                dockPanelSerie.Children.Add(testoSerie);
                uccalendario.stkVisualizzazione.Children.Add(dockPanelSerie);
              
                var laterall = new DisponibilitaLaterale();
                datialtrerisorse = new ContenitoreDati();
                var strp = new StackPanel();
                // Resources are listed once each, in the order their Id first appears in
                // ListaAltreRisore. No sort is applied.
                var distrisorse =new ObservableCollection<int>(ListaAltreRisore.Select(x => x.IdRisorsa).Distinct());
                foreach (var idrisorsa in distrisorse)
                {
                    string nomec = ListaAltreRisore.FirstOrDefault(x => x.IdRisorsa == idrisorsa).Risorsa;
                    strp.Orientation = Orientation.Vertical;
                    var bl = Nuovoelemento(nomec) as DockPanel;
                    strp.Children.Add(bl);
                }

                if (provider.giornidisponibilita > 40)
                    strp.VerticalAlignment = VerticalAlignment.Stretch;
                laterall.stkVisualizza.Children.Add(strp);
                datialtrerisorse.stkLaterale.Children.Add(laterall);

                corrente = DataInizio;
                // Strict bound again: one day fewer than the inclusive loops in the room-type and
                // allotment sections.
                for (;
                     corrente < DataInizio.AddDays(provider.giornidisponibilita - 1);
                     corrente = corrente.AddDays(1))
                {
                    StackPanel nuovo = new StackPanel();
                    nuovo.Orientation = Orientation.Vertical;

                    foreach (var idrisorsa in distrisorse)
                    {
                        var dato = ListaAltreRisore.FirstOrDefault(x => x.IdRisorsa == idrisorsa && x.Data == corrente);
                        // A day with no entry for the resource is filled with blank bordered cells
                        // of the standard size instead of a count.
                        if (dato == null)
                        {
                            for (int i = 0; i < 2; i++)
                            {
                                Border bordo = new Border();
                                bordo.Background = Brushes.White;
                                bordo.BorderThickness = new Thickness(1);
                                bordo.BorderBrush = Brushes.LightGray;
                                bordo.Width = LarghezzaCoefficiente;
                                bordo.Height = AltezzaCoefficiente;
                                TextBlock testonew2 = new TextBlock();
                                testonew2.Background = Brushes.Transparent;
                                testonew2.HorizontalAlignment = HorizontalAlignment.Center;

                                bordo.Child = testonew2;
                                nuovo.Children.Add(bordo);
                            }
                        }
                        else
                        {
                            // The cell shows the resource quantity for that day.
                            nuovo.Children.Add(NuovoAllotment(dato.Quantita.ToString()));
                        }

                    }
                    datialtrerisorse.stkDati.Children.Add(nuovo);
                }

                if (provider.giornidisponibilita > 40)
                    datialtrerisorse.Scroller.HorizontalScrollBarVisibility = ScrollBarVisibility.Visible;
                datialtrerisorse.stkDati.MouseWheel += scrolla;
                datialtrerisorse.stkLaterale.MouseWheel += scrolla;

                uccalendario.stkVisualizzazione.Children.Add(datialtrerisorse);
            }

        }
    }
}
