/*
 * Builds and drives the monthly attendance grid for the selected employee. When the employee box
 * loses focus, the view model loads that month's records and CaricaGiorni places one
 * UCPresenzeRigo per recorded day, wiring three row events to this control. The handlers find the
 * relevant code box through visual-parent lookups and then enable the next code box in a group,
 * compact a group's codes and move focus to the next day's ordinary-hours box, or recompute a
 * day's hours and the view model's totals. Controls are matched through their Name suffix: rows
 * are "rigo" plus a position, code boxes "rigodettaglio" plus a position.
 */
using Presenze.VVModel;
using System.Windows.Controls;

using Controlli;
using Libreria;
using LibreriaPaghe;
using Presenze.ControlliPresenze;
using Presenze.LibreriaPresenze;
using Presenze.Model;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Input;
using static Presenze.VVModel.PresenzeVVM;
using System.Windows.Media;

namespace Presenze
{
    using Libreria = Presenze.LibreriaPresenze.Libreria;

    /// <summary>
    /// Logica di interazione per UCPresenzeGestione.xaml
    /// </summary>
    public partial class UCPresenzeGestione : UserControl
    {
        /// <summary>
        /// Shared view model; set only by the parameterized constructor and read by every handler
        /// below.
        /// </summary>
        PresenzeVVM model = null;
        BackgroundWorker _backgroundWorker = new BackgroundWorker();

        public UCPresenzeGestione()
        {

        }

        public UCPresenzeGestione(PresenzeVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Pannello may be null here, so the panel is hidden and the height passed only when it
            // exists.
            if (model.Pannello != null)
            {
                model.Pannello.Visibility = Visibility.Collapsed;
                model.AltezzaPannello = Height;
            }
            // Focus goes to the employee box only in Normale mode; other EGestioneUC modes leave
            // focus where it is.
            if (model.GestioneUC == EGestioneUC.Normale)
                cmbDipendente.Focus();
        }

        /// <summary>
        /// Caricamento delle presenze del dipendente per il mese selezionato
        /// </summary>
        private void cmbDipendente_LostFocus(object sender, RoutedEventArgs e)
        {
            // Without a selected employee nothing is loaded and the grid keeps the rows it already
            // shows.
            if (model.DipendenteCorrente == null)
                return;
            // CaricaPresenze has to fill ListaPresenze first, because CaricaGiorni looks each day
            // up in that list.
            model.CaricaPresenze();
            CaricaGiorni(griglia);
        }

        /// <summary>
        /// Caricamento mese elementi griglia
        /// </summary>
        /// <param name="griglia"></param>
        public void CaricaGiorni(Controlli.Grid griglia)
        {
            DateTime datacorrente;

            // Clearing first makes every call rebuild the grid from scratch, separator border
            // included.
            griglia.Children.Clear();

            //startday e endday del dipendente
            int startday = model.DipendenteCorrente.DataInizio.Day;
            // Only the day numbers of DataInizio and DataFine are used; the dates are rebuilt from
            // AnnoCorrente and MeseCorrente.
            int endday = model.DipendenteCorrente.DataFine.Day;

            //se il numero dei giorni supera 16 il mese è diviso in due colonne
            bool mese = true;
            // Example: days 1 to 31 give 30, so mese stays true and the split applies; days 10 to
            // 20 give 10, so everything stays in one column.
            if (endday - startday < 16)
                mese = false;

            int colonna = 0;
            int riga = 0;
            int numero = 0;

            for (int i = startday; i <= endday; i++)
            {
                // riga and numero both start at 1 for the first day; numero is the day's position
                // in the range, not its date.
                riga++;
                numero++;
                if (mese)
                {
                    // With the split, the 17th day in the range has riga 17, so it moves to column
                    // 2 with riga 1, and the following days continue from row 2 in that column.
                    if (riga > 16)
                    {
                        colonna = 2;
                        riga -= 16;
                    }
                }
                
                // The DateTime constructor throws if a day in the range does not exist in the
                // current month.
                datacorrente = new DateTime(model.AnnoCorrente, model.MeseCorrente, i);
                
                // A day without a record in ListaPresenze gets no row, but numero still advances,
                // so row names can skip numbers.
                Presenze.Model.Presenze? presenze = model.ListaPresenze.FirstOrDefault(z => z.Data == datacorrente);
                if (presenze != null)
                {
                    UCPresenzeRigo uc = new UCPresenzeRigo(presenze);
                    
                    uc.AbilitaUCPresenzeCodice += uc_AbilitaUCPresenzeCodice;

                    uc.DisabilitaUCPresenzeCodice += uc_DisabilitaUCPresenzeCodice;
                    
                    uc.VerificaOreUCPresenzeCodice += uc_VerificaOreUCPresenzeCodice;

                    // This name is parsed back with Substring(4) in uc_DisabilitaUCPresenzeCodice
                    // to find the following row.
                    uc.Name = "rigo" + numero.ToString();
                    griglia.Children.Add(uc);

                    // Rows go to column 0 or 2, leaving column 1 for the separator; the row index
                    // is riga - 1 because riga counts from 1.
                    System.Windows.Controls.Grid.SetColumn(uc, colonna);
                    System.Windows.Controls.Grid.SetRow(uc, riga - 1);
                }
            }
            //-------------------------------------aggiungo il borde-------
            Controlli.Border border = new Controlli.Border();
            border.BorderBrush = new SolidColorBrush(Colors.Black);
            border.BorderThickness = new Thickness(3);
            border.Height = 600;
            border.Width = 4;
            border.HorizontalAlignment = HorizontalAlignment.Left;
            border.VerticalAlignment = VerticalAlignment.Top;
            border.Margin = new Thickness(3, 0, 0, 0);
            griglia.Children.Add(border);
            System.Windows.Controls.Grid.SetColumn(border, 1);
            System.Windows.Controls.Grid.SetRowSpan(border, 21);
            // The grid passed in is stored in the griglia field, which
            // uc_DisabilitaUCPresenzeCodice walks to find the next row.
            this.griglia = griglia;
            return;
        }

        /// <summary>
        /// Evento iniziale passaggio sulla prima casella di inserimento codice presenze
        /// </summary>
        private void uc_AbilitaUCPresenzeCodice(object? sender, EventArgs e)
        {
            // Normale mode starts from the keyboard-focused element; the other mode starts from
            // Libreria.Corrente and also checks the typed code before enabling anything.
            if(Libreria.TipoAbilitaUCPresenzeCodice == Libreria.ETipoAbilitaUCPresenzeCodice.Normale)
            {
                if (Keyboard.FocusedElement is not UIElement control)
                    return;

                UCPresenzeCodice? UCpresenzaCodice = Libreria.FindVisualParent<UCPresenzeCodice>(control);
                if (UCpresenzaCodice == null)
                    return;

                // "rigodettaglio" is 13 characters, so the rest of the name is the box number; for
                // example, rigodettaglio2 yields 2, and rigodettaglio3 is the box enabled. Convert
                // throws if the suffix is not numeric.
                int numero = Convert.ToInt32(UCpresenzaCodice.Name.Substring(13));
                numero++;

                string nome = "rigodettaglio" + numero.ToString();

                UCPresenzeGruppoCodice? ucGruppo = Libreria.FindVisualParent<UCPresenzeGruppoCodice>(control);
                if (ucGruppo == null)
                    return;

                // Only the box with the next number in the same group's splCodici panel is
                // enabled; if none has that name, nothing changes.
                foreach (UCPresenzeCodice uc in ucGruppo.splCodici.Children)
                {
                    if (uc.Name == nome)
                        uc.IsEnabled = true;
                }
            }
            else
            {
                if (Libreria.Corrente is not UIElement control)
                    return;

                UCPresenzeCodice? UCpresenzaCodice = Libreria.FindVisualParent<UCPresenzeCodice>(control);
                if (UCpresenzaCodice == null)
                    return;

                // In this mode Corrente has to be the TextBox itself, since its text is the code
                // that is looked up.
                System.Windows.Controls.TextBox? txt = control as System.Windows.Controls.TextBox;
                if (txt == null)
                    return;

                if (UCpresenzaCodice.DataContext is not PresenzeGestioneCodici gestionecodici || txt.Text == null)
                    return;

                // The typed text is upper-cased before the comparison, so lower-case input matches
                // upper-case codes.
                Presenzecodici? codice = gestionecodici.CodiciPresenze.FirstOrDefault(z => z.Codice == txt.Text.ToUpper());
                if (codice == null)
                    return;

                int numero = Convert.ToInt32(UCpresenzaCodice.Name.Substring(13));
                numero++;

                string nome = "rigodettaglio" + numero.ToString();

                UCPresenzeGruppoCodice? ucGruppo = Libreria.FindVisualParent<UCPresenzeGruppoCodice>(control);
                if (ucGruppo == null)
                    return;

                foreach (UCPresenzeCodice uc in ucGruppo.splCodici.Children)
                {
                    if (uc.Name == nome)
                    {
                        uc.IsEnabled = true;
                        // Focus moves to the newly enabled box only for codes without hour input;
                        // for codes with swInputOre, focus stays so the hours can be typed.
                        if (codice.swInputOre == false)
                            uc.Focus();
                    }
                }
            }
        }

        /// <summary>
        /// Evento che scatta una volta tolti tutti i codici dal rigo, per atterrare sulle ore
        /// </summary>
        private void uc_DisabilitaUCPresenzeCodice(object? sender, EventArgs e)
        {
            // Starts from the keyboard-focused element, which has to sit inside a
            // UCPresenzeGruppoCodice.
            if (Keyboard.FocusedElement is not UIElement control)
                return;

            UCPresenzeGruppoCodice? ucGruppo = Libreria.FindVisualParent<UCPresenzeGruppoCodice>(control);
            if (ucGruppo == null)
                return;

            Presenze.Model.Presenze? presenze = ucGruppo.DataContext as Presenze.Model.Presenze;
            if (ucGruppo == null)
                return;

            // Non-empty codes are cloned into lista and cleared from their boxes, then written
            // back from the top, so the filled codes end up contiguous. For example, boxes holding
            // A, empty, C end up as A, C, empty.
            List<PresenzeGestioneCodici> lista = new List<PresenzeGestioneCodici>();
            foreach (UCPresenzeCodice uc in ucGruppo.splCodici.Children)
            {
                if (!string.IsNullOrEmpty(uc.cmbCodice.Text))
                {
                    PresenzeGestioneCodici? gestione = uc.DataContext as PresenzeGestioneCodici;
                    // Cloning keeps each code and value after the box's text is cleared and its
                    // data context is overwritten.
                    lista.Add((PresenzeGestioneCodici)gestione.Clone());
                    uc.cmbCodice.Text = string.Empty;
                }
            }
            // If no box had a code, the data contexts are left untouched.
            if (lista.Count > 0)
            {
                int riga = 0;
                foreach (UCPresenzeCodice uc in ucGruppo.splCodici.Children)
                {
                    PresenzeGestioneCodici? gestione = uc.DataContext as PresenzeGestioneCodici;
                    // The first lista.Count contexts get code and value in order; every remaining
                    // context gets null for both.
                    if (lista.Count() > riga)
                    {
                        gestione.CodicePresenza = lista[riga].CodicePresenza;
                        gestione.Valore = lista[riga].Valore;
                        riga++;
                    }
                    else
                    {
                        gestione.CodicePresenza = null;
                        gestione.Valore = null;
                    }
                }
            }

            // Every empty box except rigodettaglio1 is disabled, so the first code box of a day
            // always stays available.
            foreach (UCPresenzeCodice uc in ucGruppo.splCodici.Children)
            {
                if (uc.Name != "rigodettaglio1" && string.IsNullOrEmpty(uc.cmbCodice.Text))
                    uc.IsEnabled = false;
            }
            UCPresenzeRigo? ucRigo = Libreria.FindVisualParent<UCPresenzeRigo>(control);
            if (ucRigo == null)
                return;

            // "rigo" is 4 characters, so the suffix is the row position; for example, rigo31 gives
            // 31, then 32, which wraps to 1.
            int numero = Convert.ToInt32(ucRigo.Name.Substring(4));
            numero++;
            if (numero > 31)
                numero = 1;
            // count numbers only UCPresenzeRigo children in grid order and skips the border, so it
            // equals a row's name number only while no day before it lacked a record.
            int count = 1;
            bool exit = false;
            foreach (UIElement uieGriglia in griglia.Children)
            {
                if (exit)
                    break;
                if (uieGriglia is UCPresenzeRigo riga)
                {
                    if (count == numero)
                    {
                        foreach (UIElement uieRigo in riga.Griglia.Children)
                        {
                            if (uieRigo is UCPresenzeGiorno giorno)
                            {
                                // When the code box was reached by a mouse click, focus is not
                                // moved to the next day's ordinary hours.
                                if (!Libreria.ClickMousecmbCodice)
                                {
                                    giorno.txtOrdinarie.Focus();
                                    exit = true;
                                    break;
                                }
                            }
                        }
                    }
                    count++;
                }
            }
        }

        /// <summary>
        /// Calcola le ore ordinarie, straordinarie ecc...
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void uc_VerificaOreUCPresenzeCodice(object? sender, EventArgs e)
        {
            // Starts from Libreria.Corrente, the element recorded as current, rather than from
            // keyboard focus.
            if (Libreria.Corrente is not UIElement control)
                return;

            UCPresenzeRigo? ucRigo = Libreria.FindVisualParent<UCPresenzeRigo>(control);
            if (ucRigo == null)
                return;

            Presenze.Model.Presenze? presenze = ucRigo.DataContext as Presenze.Model.Presenze;
            if (presenze == null)
                return;

            // The row's data context is swapped for the ListaPresenze entry with the same Data;
            // First throws if there is none.
            presenze = model.ListaPresenze.First(z => z.Data == presenze.Data);
            // In Giorni mode, with the current element inside a UCPresenzeGiorno, ValoreAppoggio
            // is brought in line with the entered hours before the common recomputation below.
            if (presenze.TipoPresenze == (int)EPresenza.Giorni)
            {
                UCPresenzeGiorno? ucGiornaliero = Libreria.FindVisualParent<UCPresenzeGiorno>(control);
                if (ucGiornaliero != null)
                {
                    // With no ordinary hours, hour codes are summed and taken from ValoreAppoggio.
                    // Example: ValoreAppoggio 8 and one hour code of 2 give Valore 6; with no hour
                    // values, ValoreAppoggio becomes 0.
                    if (FunzioniNumeriche.IsNullOrZero(presenze.Valore))
                    {
                        decimal valore = 0;
                        foreach (PresenzeGestioneCodici record in presenze.PresenzeGestioneCodici)
                        {
                            if (record.CodicePresenza != null)
                            {
                                if (record.CodicePresenza.Id != 0)
                                {
                                    // Only codes whose Tipo is not SWRIGOSPUNTA and is below
                                    // MALATTIA affect the hours, here and in the loops below.
                                    Presenzecodici codice = record.CodiciPresenze.FirstOrDefault(z => z.Id == record.CodicePresenza.Id);
                                    if (codice.Tipo != (int)ETipoCodice.SWRIGOSPUNTA && codice.Tipo < (int)ETipoCodice.MALATTIA)
                                    {
                                        if(codice.swInputOre == false)
                                            presenze.Valore = presenze.ValoreAppoggio;
                                        else
                                        {
                                            if (!FunzioniNumeriche.IsNullOrZero(record.Valore))
                                                valore += (decimal)record.Valore;
                                        }
                                    }
                                }
                            }
                        }
                        if (valore != 0)
                            presenze.Valore = presenze.ValoreAppoggio - valore;
                        else
                            presenze.ValoreAppoggio = 0;
                    }

                    else
                    {
                        // With hours present, ValoreAppoggio is rebuilt as Valore plus every hour
                        // code. Example: Valore 6 and a code of 2 give ValoreAppoggio 8; a code
                        // without hour input sets ValoreAppoggio to Valore and Valore to 0.
                        presenze.ValoreAppoggio = presenze.Valore;
                        foreach (PresenzeGestioneCodici record in presenze.PresenzeGestioneCodici)
                        {
                            if (record.CodicePresenza != null)
                            {
                                if (record.CodicePresenza.Id != 0)
                                {
                                    Presenzecodici codice = record.CodiciPresenze.FirstOrDefault(z => z.Id == record.CodicePresenza.Id);
                                    if (codice.Tipo != (int)ETipoCodice.SWRIGOSPUNTA && codice.Tipo < (int)ETipoCodice.MALATTIA)
                                    {
                                        if (codice.swInputOre == false)
                                        {
                                            presenze.ValoreAppoggio = presenze.Valore;
                                            presenze.Valore = 0;
                                        }
                                        else
                                        {
                                            if (!FunzioniNumeriche.IsNullOrZero(record.Valore))
                                                presenze.ValoreAppoggio += (decimal)record.Valore;
                                        }
                                    }
                                }
                            }
                        }
                    }
                }
            }
            // For a day with no type, or in Giorni mode, Valore restarts from ValoreAppoggio and
            // each counted code is taken off again.
            if (FunzioniNumeriche.IsNullOrZero(presenze.TipoPresenze) || presenze.TipoPresenze == (int)EPresenza.Giorni)
            {
                presenze.Valore = presenze.ValoreAppoggio;

                foreach (PresenzeGestioneCodici record in presenze.PresenzeGestioneCodici)
                {
                    if (record.CodicePresenza != null)
                    {
                        if (record.CodicePresenza.Id != 0)
                        {
                            Presenzecodici codice = record.CodiciPresenze.FirstOrDefault(z => z.Id == record.CodicePresenza.Id);
                            if (codice.Tipo != (int)ETipoCodice.SWRIGOSPUNTA && codice.Tipo < (int)ETipoCodice.MALATTIA)
                            {
                                // A code without hour input sets Valore to 0 when it is not below
                                // ValoreAppoggio; otherwise ValoreAppoggio is subtracted and a
                                // warning is shown.
                                if (codice.swInputOre == false)
                                {
                                    if (presenze.Valore < presenze.ValoreAppoggio)
                                    {
                                        presenze.Valore -= presenze.ValoreAppoggio;
                                        MessageBox.Show("Attenzione le ore ordinarie non possono essere negative", InfoGlobali.TitoloMessaggio);
                                    }
                                    else
                                        presenze.Valore = 0;
                                }
                                else
                                {
                                    if (!FunzioniNumeriche.IsNullOrZero(record.Valore))
                                    {
                                        // Example: ValoreAppoggio 8 with codes of 6 and 4 gives 2
                                        // and then -2; the warning appears but the negative value
                                        // is kept.
                                        presenze.Valore -= (decimal)record.Valore;
                                        if (presenze.Valore < 0)
                                            MessageBox.Show("Attenzione le ore ordinarie non possono essere negative", InfoGlobali.TitoloMessaggio);
                                    }
                                }
                            }
                        }
                    }
                }
            }
            // Totals are recomputed from the whole ListaPresenze after every check, so they
            // include the day just edited.
            model.ListaTotali = model.CalcolaTotali(model.ListaPresenze);
        }
    }
}
