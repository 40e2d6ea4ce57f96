/*
 * Draws the availability grid for the bookings in ListaDatiPrenotazioni: a month and day header, a
 * side list of booking labels, one column of cells per day, and a four-row totals strip below.
 * disegnaprenotazioni clears the calendar's header panels and stkVisualizzazione, then rebuilds
 * them from ListaDatiPrenotazioni after filtering it by ContrattoCorrente. The rows line up only
 * because the side labels and each day column walk the filtered list in the same DataArrivo order.
 * They also rely on every column and totals row covering the same day range from DataInizio.
 * TipoVisualizzazione.Id picks what the cells show: rooms when it is 2, people for any other
 * value.
 */
using Disponibilita.ControlliDisponibilita;
using Disponibilita.Model;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Linq.Expressions;
using System.Runtime.CompilerServices;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;
using Controlli.OggettiGrafici;
using Libreria;
using LibreriaHotel;
using Main;
using Microsoft.EntityFrameworkCore;
using Microsoft.Win32;
using Window = System.Windows.Window;

namespace Disponibilita.VVModel
{
    /// <summary>
    /// ViewModel for the Disponibilit two dimensional presentation of the number of rooms sold in a time period. 
    /// </summary>
    public partial class DisponibilitaVVM : ZENRELORModel
    {
        #region RouteCommands

        /// <summary>
        /// Rebuilds the whole grid each time it is called. Each pass creates new ContenitoreDati
        /// and DisponibilitaLaterale controls rather than updating the ones already shown.
        /// </summary>
        private void disegnaprenotazioni()
        {
            // Returning here leaves the calendar panels as they are, so a null list does not blank
            // the previous drawing.
            if (ListaDatiPrenotazioni == null) return;
            dimensionefont = 8;
            uccalendario.SetLateraleWidth(400);
            // Both coefficients must be set before any width or height below is computed. Every
            // column width is a multiple of LarghezzaCoefficiente, and every cell and header
            // height is AltezzaCoefficiente.
            AltezzaCoefficiente = calcolaaltezzacoefficiente();
            LarghezzaCoefficiente = calcolalarghezzacoefficiente();
            // The header panels are cleared first so that a redraw does not append a second set of
            // month and day labels.
            UCCalendario.stkGiorno.Children.Clear();
            UCCalendario.stkMese.Children.Clear();
            double width;
            var giornimese = DateTime.DaysInMonth(DataInizio.Year, DataInizio.Month);
            // Counts the days left in the starting month, including the start day itself. For
            // example, a start of 25 January gives 31 - 25 + 1 = 7 days, so the first month label
            // is 7 * LarghezzaCoefficiente wide.
            var giorniprimomese = giornimese - DataInizio.Day + 1;
            width = giorniprimomese*LarghezzaCoefficiente;
            aggiungidescrizionigiorni(giorniprimomese, datainizio);
            UCCalendario.stkMese.Children.Add(crealabel(DataInizio.Year, DataInizio.Month, width));
            //Il calendario visualizza 40 gg dalla data iniziale.
            var rimanenti = 40 - giorniprimomese;
            int mese = DataInizio.Month;
            var anno = DataInizio.Year;
            // Adds one month label per following month until the 40-day header is filled. From the
            // 25 January example: 33 days remain, February (28 days) takes them down to 5, and
            // March then gets a partial label 5 days wide.
            while (rimanenti > 0)
            {
                mese = mese + 1;
                // Rolls December over to January and moves to the next year, so a range that
                // crosses the new year labels its months correctly.
                if (mese > 12)
                {
                    mese = 1;
                    anno = anno + 1;
                }

                int giornimesecorrente = DateTime.DaysInMonth(anno, mese);
                // Only the last month can be partial. Its width and day labels use the days still
                // remaining rather than the full month length, and the loop ends after it.
                if (giornimesecorrente > rimanenti)
                {
                    width = rimanenti*LarghezzaCoefficiente;
                    aggiungidescrizionigiorni(rimanenti, new DateTime(anno, mese, 1));
                    rimanenti = 0;
                }
                else
                {
                    // A month that fits entirely gets its full width, and its days are subtracted
                    // before the next month is tried.
                    width = giornimesecorrente*LarghezzaCoefficiente;
                    rimanenti = rimanenti - giornimesecorrente;
                    aggiungidescrizionigiorni(giornimesecorrente, new DateTime(anno, mese, 1));
                }

                UCCalendario.stkMese.Height = AltezzaCoefficiente;
                UCCalendario.stkMese.Children.Add(crealabel(anno, mese, width));
            }

            // The data area is rebuilt from scratch. Its width is derived from the calendar's
            // width minus 100 and minus AltezzaCoefficiente.
            UCCalendario.stkVisualizzazione.Children.Clear();
            ContenitoreDati uc = new ContenitoreDati();
            uc.SetWidthLaterale(400);
            uc.HorizontalAlignment = System.Windows.HorizontalAlignment.Left;
            uc.Width = uccalendario.Width - 100 - AltezzaCoefficiente;
            DisponibilitaLaterale ucl = new DisponibilitaLaterale();
            ucl.stkVisualizza.Children.Clear();
            // Filtering works on a new collection, so the Where calls below never remove items
            // from ListaDatiPrenotazioni itself.
            var listafiltrata =
                new ObservableCollection<DatoPrenotazione>(ListaDatiPrenotazioni);
            // With no current contract, or a contract whose Id is 0, every booking is shown. Any
            // other positive Id keeps only bookings whose Contratto has that same Id.
            if (ContrattoCorrente != null && ContrattoCorrente.Id != 0)
            {
                //nel caso di filtro contratto=-1 oppure =-2
                if (ContrattoCorrente.Id == -1)
                    listafiltrata = new ObservableCollection<DatoPrenotazione>(
                        listafiltrata.Where(p => p.Contratto == null));
                else if (ContrattoCorrente.Id == -2)
                    listafiltrata = new ObservableCollection<DatoPrenotazione>(
                        listafiltrata.Where(p => p.IdSpecialeContratto != null));
                else listafiltrata = new ObservableCollection<DatoPrenotazione>(
                    listafiltrata.Where(p => p.Contratto != null && p.Contratto.Id == ContrattoCorrente.Id));
            }

            // Side labels and data cells are both ordered by DataArrivo, so each label lines up
            // with bridator cells. Both orderings must stay the same.
            foreach (var riga in listafiltrata.OrderBy(p => p.DataArrivo))
            {
                // One side label per booking. Its position in stkVisualizza is the row index that
                // each day column's cells must match.
                ucl.stkVisualizza.Children.Add(creaElemento(riga));
            }

            // Day columns run from DataInizio through DataInizio + giornidisponibilita - 1
            // inclusive. For example, giornidisponibilita = 40 gives 40 columns.
            var corrente = DataInizio;
            while (corrente <= DataInizio.AddDays(provider.giornidisponibilita - 1))
            {
                StackPanel stk = new StackPanel();
                stk.Width = LarghezzaCoefficiente;
                foreach (var riga in listafiltrata.OrderBy(p => p.DataArrivo))
                {
                    // Text colour reflects the option expiry. Black means no DataScadenza, red
                    // means it is before DatiGenerali.DataLavoro, and dark green means it is on or
                    // after that date.
                    SolidColorBrush br = Brushes.Black;
                    if (riga.DataScadenza != null)
                    {
                        if (riga.DataScadenza < DatiGenerali.DataLavoro) br = Brushes.Red;
                        else br = Brushes.DarkGreen;
                    }

                    var nuovobordo = new System.Windows.Controls.Border();
                    nuovobordo.BorderThickness = new Thickness(1);
                    nuovobordo.BorderBrush = Brushes.LightGray;
                    nuovobordo.Background = Brushes.White;
                    nuovobordo.Height = AltezzaCoefficiente;
                    var nuovotesto = new Controlli.TextBlock();
                    nuovotesto.HorizontalAlignment = HorizontalAlignment.Center;
                    nuovotesto.Background = Brushes.White;
                    nuovotesto.Height = AltezzaCoefficiente;
                    nuovotesto.Foreground = br;
                    // A booking with no entry for this day gets a cell with empty text, so the row
                    // still keeps bridator place in the column.
                    var dato = riga.Dati.FirstOrDefault(p => p.Data == corrente);
                    // The lookup uses exact DateTime equality. An entry's Data therefore has to
                    // carry the same time of day as DataInizio, or that day's cell stays empty.
                    if (dato != null)
                    {
                        // Id 2 shows the room count for the day; any other value shows the number
                        // of people.
                        if (TipoVisualizzazione.Id == 2) nuovotesto.Text = dato.Camere.ToString();
                        else nuovotesto.Text = dato.Pax.ToString();
                    }
                    nuovobordo.Width = LarghezzaCoefficiente;
                    nuovobordo.Child = nuovotesto;
                    stk.Children.Add(nuovobordo);
                }

                corrente = corrente.AddDays(1);
                // Each day column is appended in date order, so horizontal position in stkDati
                // matches the day labels added to the header.
                uc.stkDati.Children.Add(stk);
            }

            // The side panel and the data panel each attach scrolla to their MouseWheel event, so
            // the wheel is handled by the same method over either panel.
            uc.stkLaterale.Children.Add(ucl);
            uc.stkDati.MouseWheel += scrolla;
            uc.stkLaterale.MouseWheel += scrolla;
            uccalendario.stkVisualizzazione.Children.Add(uc);
            // The totals strip reuses the same lateral and data controls as the main grid. Its
            // four labels are added in the order the four data rows are built below.
            DisponibilitaLaterale riepilogo = new DisponibilitaLaterale();
            riepilogo.stkVisualizza.Children.Clear();
            ContenitoreDati ucrie = new ContenitoreDati();
            ucrie.stkDati.Children.Clear();
            ucrie.Orientamento = System.Windows.Controls.Orientation.Vertical;
            riepilogo.stkVisualizza.Children.Add(creaElemento(new DatoPrenotazione()
                { Descrizione = "Confermate:" }
            ));
            riepilogo.stkVisualizza.Children.Add(creaElemento(new DatoPrenotazione()
                { Descrizione = "Opzione attiva:" }
            ));
            riepilogo.stkVisualizza.Children.Add(creaElemento(new DatoPrenotazione()
                { Descrizione = "Opzione scaduta:" }
            ));
            riepilogo.stkVisualizza.Children.Add(creaElemento(new DatoPrenotazione()
                { Descrizione = "Totale:" }
            ));
            ucrie.SetWidthLaterale(400);
            ucrie.stkLaterale.Children.Add(riepilogo);
            // DatoTotale is replaced on every redraw, and its Dati list starts empty. The loop
            // below then fills it with exactly one entry per displayed day.
            DatoTotale = new DatoPrenotazione()
            {
                DataArrivo = DataInizio.AddDays(99), Descrizione = "Totale:",
                Dati = new ObservableCollection<DataPrenotazione>()
            };
            // Uses the same inclusive day range as the data columns, so every day shown has
            // exactly one totals entry. The First calls further down depend on that entry being
            // there.
            corrente = DataInizio;
            while (corrente <= DataInizio.AddDays(provider.giornidisponibilita - 1))
            {
                // A booking counts toward a day only if it has arrived by that day and bridator expiry
                // is on or after that day (or it has none). It must also have no contract and have
                // an entry dated that day. Days with no matching entries sum to 0.
                var datotot = new DataPrenotazione
                {
                    Data = corrente,
                    Camere = listafiltrata.SelectMany(p => p.Dati,
                            (DatoPrenotazione p, DataPrenotazione d) => new Interlacci<DatoPrenotazione, DataPrenotazione>(p, d))
                        .Where(p => p.prima.DataArrivo <= corrente &&
                                    (p.prima.DataScadenza >= corrente || p.prima.DataScadenza == null) &&
                                    p.seconda.Data == corrente && p.prima.Contratto == null)
                        .Select(p => p.seconda.Camere)
                        .Sum(),
                    Pax = listafiltrata.SelectMany(p => p.Dati,
                            (DatoPrenotazione p, DataPrenotazione d) => new Interlacci<DatoPrenotazione, DataPrenotazione>(p, d))
                        .Where(p => p.prima.DataArrivo <= corrente &&
                                    (p.prima.DataScadenza >= corrente || p.prima.DataScadenza == null) &&
                                    p.seconda.Data == corrente && p.prima.Contratto == null)
                        .Select(p => p.seconda.Pax)
                        .Sum(),
                    CamereOpzione = listafiltrata.SelectMany(p => p.Dati,
                            (DatoPrenotazione p, DataPrenotazione d) => new Interlacci<DatoPrenotazione, DataPrenotazione>(p, d))
                        .Where(p => p.prima.DataArrivo <= corrente &&
                                    (p.prima.DataScadenza >= corrente || p.prima.DataScadenza == null) &&
                                    p.seconda.Data == corrente && p.prima.Contratto == null)
                        .Select(p => p.seconda.CamereOpzione)
                        .Sum(),
                    PaxOpzione = listafiltrata.SelectMany(p => p.Dati,
                            (DatoPrenotazione p, DataPrenotazione d) => new Interlacci<DatoPrenotazione, DataPrenotazione>(p, d))
                        .Where(p => p.prima.DataArrivo <= corrente &&
                                    (p.prima.DataScadenza >= corrente || p.prima.DataScadenza == null) &&
                                    p.seconda.Data == corrente && p.prima.Contratto == null)
                        .Select(p => p.seconda.PaxOpzione)
                        .Sum(),
                    CamereScadute = listafiltrata.SelectMany(p => p.Dati,
                            (DatoPrenotazione p, DataPrenotazione d) => new Interlacci<DatoPrenotazione, DataPrenotazione>(p, d))
                        .Where(p => p.prima.DataArrivo <= corrente &&
                                    (p.prima.DataScadenza >= corrente || p.prima.DataScadenza == null) &&
                                    p.seconda.Data == corrente && p.prima.Contratto == null)
                        .Select(p => p.seconda.CamereScadute)
                        .Sum(),
                    PaxScadute = listafiltrata.SelectMany(p => p.Dati,
                            (DatoPrenotazione p, DataPrenotazione d) => new Interlacci<DatoPrenotazione, DataPrenotazione>(p, d))
                        .Where(p => p.prima.DataArrivo <= corrente &&
                                    (p.prima.DataScadenza >= corrente || p.prima.DataScadenza == null) &&
                                    p.seconda.Data == corrente && p.prima.Contratto == null)
                        .Select(p => p.seconda.PaxScadute)
                        .Sum()
                };
                // A null DataScadenza makes the >= comparison false, which is why the null case
                // needs its own test. Sum over no matching entries yields 0 rather than failing.
                // With the -1 contract filter, every remaining booking already has no contract.
                corrente = corrente.AddDays(1);
                DatoTotale.Dati.Add(datotot);
            }

            // One horizontal row per summary label. Each row repeats the day range so bridator cells
            // line up under the booking columns.
            for (int i = 0; i <= 3; i++)
            {
                // Each totals row is a horizontal StackPanel with one cell per day. This is unlike
                // the main grid, where each StackPanel is a vertical column for a single day.
                StackPanel stk = new StackPanel();
                stk.Orientation = System.Windows.Controls.Orientation.Horizontal;
                corrente = DataInizio;
                while (corrente <= DataInizio.AddDays(provider.giornidisponibilita - 1))
                {
                    var nuovobordo = new System.Windows.Controls.Border();
                    nuovobordo.BorderThickness = new Thickness(1);
                    nuovobordo.BorderBrush = System.Windows.Media.Brushes.LightGray;
                    nuovobordo.Background = System.Windows.Media.Brushes.LightSalmon;
                    nuovobordo.Height = AltezzaCoefficiente;
                    var nuovotesto = new Controlli.TextBlock();
                    nuovotesto.HorizontalAlignment = System.Windows.HorizontalAlignment.Center;
                    nuovotesto.Background = System.Windows.Media.Brushes.LightSalmon;
                    nuovotesto.Height = AltezzaCoefficiente;
                    
                    
                    // The value of i selects the label row it feeds. Row 0 shows confirmed
                    // figures, row 1 active options, row 2 expired options, and row 3 the totals
                    // fields.
                    switch (i)
                    {
                        case 0:
                            if (TipoVisualizzazione.Id == 2)
                                nuovotesto.Text = DatoTotale.Dati.First(p => p.Data == corrente).Camere.ToString();
                            else nuovotesto.Text = DatoTotale.Dati.First(p => p.Data == corrente).Pax.ToString();
                            break;
                        case 1:
                            if (TipoVisualizzazione.Id == 2)
                                nuovotesto.Text = DatoTotale.Dati.First(p => p.Data == corrente).CamereOpzione
                                    .ToString();
                            else
                                nuovotesto.Text = DatoTotale.Dati.First(p => p.Data == corrente).PaxOpzione.ToString();
                            break;
                        case 2:
                            if (TipoVisualizzazione.Id == 2)
                                nuovotesto.Text = DatoTotale.Dati.First(p => p.Data == corrente).CamereScadute.ToString();
                            else
                                nuovotesto.Text = DatoTotale.Dati.First(p => p.Data == corrente).PaxScadute.ToString();
                            break;
                        case 3:
                            // CamereTotali and PaxTotali are never assigned in this method. They
                            // are read straight from the entry as DataPrenotazione provides them.
                            if (TipoVisualizzazione.Id == 2)
                                nuovotesto.Text = DatoTotale.Dati.First(p => p.Data == corrente).CamereTotali
                                    .ToString();
                            else
                                nuovotesto.Text = DatoTotale.Dati.First(p => p.Data == corrente).PaxTotali
                                    .ToString();
                            break;
                    }

                    nuovobordo.Width = LarghezzaCoefficiente;
                    nuovobordo.Child = nuovotesto;
                    stk.Children.Add(nuovobordo);
                    // Moves to the next day for this totals row. corrente is reset to DataInizio
                    // at the start of each of the four rows.
                    corrente = corrente.AddDays(1);
                }

                ucrie.stkDati.Children.Add(stk);
            }

            grdTotali.Children.Add(ucrie);
            // The grid's height fits exactly the four summary rows, each AltezzaCoefficiente high.
            grdTotali.Height = AltezzaCoefficiente * 4;
            grdTotali.Visibility = Visibility.Visible;
        }
        #endregion
    }
}
