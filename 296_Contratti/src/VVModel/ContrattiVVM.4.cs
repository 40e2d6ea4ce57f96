/*
 * Drives the levels, minimum-wage and per-element amount pages of the contract view model. Each
 * page is pushed onto the ListaUC stack with InfoPage.VediPage and popped with InfoPage.EsciPage,
 * and the grid builders read the page on top with Peek, so they only work while their own page is
 * shown. The levels page gets fresh save and delete commands each time it opens, and leaving the
 * page disposes them, reloads the levels and pops the page. The minimums and element pages build
 * their grids in code: one column of level codes, then columns of text boxes bound to
 * Minimo.Valore, with the rows ordered by Ordine.
 */
using Controlli.Command;
using Contratti.DataAccess;
using Contratti.Model;
using Libreria;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using System.Windows.Input;
using System.Windows.Media;
using System.ComponentModel;
using TextBlock = Controlli.TextBlock;
using TextBox = Controlli.TextBox;
using TipoTexbox = Controlli.TipoTexbox;
namespace Contratti.VVModel
{
    public partial class ContrattiVVM : INotifyPropertyChanged
    {
        #region Field
        /// <summary>
        /// Shows the level management page, then creates new save and delete commands. They must be
        /// rebuilt on every visit because EsciPageLivelliGestione disposes the previous ones.
        /// </summary>
        private void VediPageLivelli()
        {
            InfoPage.VediPage<UCContrattiLivelliGestione>(ListaUC, this);
            AggiornaLivelliCommand = new DelegateCommand(o => AggiornaLivelli(), o => AbilitaAggiornaLivelliCommand());
            CancellaLivelliCommand = new DelegateCommand(o => CancellaLivelli(), o => AbilitaCancellaLivelliCommand());
        }
        /// <summary>
        /// Same rule as deleting: a current level must exist and its Id must be non-zero.
        /// </summary>
        private Boolean AbilitaDuplicaLivelliCommand()
        {
            if (ControlloLivelliCommand()) return true;
            return false;
        }
        /// <summary>
        /// Enable rule for saving a level: the level must be valid and bridator Codice must not be used
        /// by any other level of the same contract. The record's own Id is excluded, so re-saving
        /// an unchanged code is allowed.
        /// </summary>
        private bool AbilitaAggiornaLivelliCommand()
        {
            if (LivelloCorrente == null) return false;
            // The flag is cleared on every check so it always reflects the code typed now; it only
            // turns true again when a clash is found. Example: levels with Id 3 and 5 in the same
            // contract, current level 5 has its code changed to level 3's code, so t = 1 and
            // saving is disabled.
            LivelloCorrente.IsDuplicate = false;
            var t = ListaLivelli
                .Where(x => x.Codice == LivelloCorrente.Codice && x.IdContratto == ContrattoCorrente.Id && x.Id != LivelloCorrente.Id)
                .Count();
            Boolean Abilita = LivelloCorrente.IsValid;
            if (t != 0)
            {
                Abilita = false;
                LivelloCorrente.IsDuplicate = true;
            }
            return Abilita;
        }
        private bool AbilitaCancellaLivelliCommand()
        {
            if (ControlloLivelliCommand()) return true;
            return false;
        }
        /// <summary>
        /// Shared guard for delete and duplicate: a level whose Id is 0 is rejected, as is a
        /// missing current level.
        /// </summary>
        private Boolean ControlloLivelliCommand()
        {
            if (LivelloCorrente == null) return false;
            if (LivelloCorrente.Id == 0) return false;
            return true;
        }
        private void CancellaLivelli()
        {
            // The default button is No, and answering No returns before any data is touched.
            if (MessageBox.Show("Confermi la cancellazione?",
                                            InfoGlobali.TitoloMessaggio,
                                            MessageBoxButton.YesNo,
                                            MessageBoxImage.Question,
                                            MessageBoxResult.No) == MessageBoxResult.No) return;
            // If the provider reports failure the page stays open on the same level and the
            // commands stay alive.
            if (!provider.CancellaLivelli(LivelloCorrente)) return;
            EsciPageLivelliGestione();
        }
        private void AggiornaLivelli()
        {
            if (!provider.AggiornaLivelli(LivelloCorrente)) return;
            EsciPageLivelliGestione();
        }
        /// <summary>
        /// Must only run after VediPageLivelli has created the commands. The order is: dispose the
        /// commands, reload the levels so the list shows the change, then pop the page.
        /// </summary>
        internal void EsciPageLivelliGestione()
        {
            AggiornaLivelliCommand.Dispose();
            CancellaLivelliCommand.Dispose();
            CaricaLivelli();
            InfoPage.EsciPage(ListaUC);
        }
        /// <summary>
        /// Loads the level's salary elements before the page opens, so the page can show them as
        /// soon as it appears.
        /// </summary>
        internal void ModificaLivelli(Livelli item)
        {
            LivelloCorrente = item;
            ListaLivelliElementi = provider.CaricaLivelliElementi(item.Id);
            VediPageLivelli();
        }
        /// <summary>
        /// TipoOperazione 1 adds and 2 removes the element given by ElementoId and
        /// ElementoProgressivo; any other value only reloads. With ElementoATutti the operation is
        /// repeated for every level in ListaLivelli, so with 4 levels there are 4 provider calls
        /// with the same element and progressive number.
        /// </summary>
        internal void SalvaElemento(Byte TipoOperazione)
        {
            switch (TipoOperazione)
            {
                case 1:
                    if (ElementoATutti)
                    {
                        foreach (Livelli item in ListaLivelli)
                        {
                            provider.AggiungiElementoLivello(item.Id, ElementoId, ElementoProgressivo);
                        }
                    }
                    else
                    {
                        provider.AggiungiElementoLivello(LivelloCorrente.Id, ElementoId, ElementoProgressivo);
                    }
                    break;
                case 2:
                    if (ElementoATutti)
                    {
                        foreach (Livelli item in ListaLivelli)
                        {
                            provider.CancellaElementoLivello(item.Id,  ElementoId, ElementoProgressivo);
                        }
                    }
                    else
                    {
                        provider.CancellaElementoLivello(LivelloCorrente.Id, ElementoId, ElementoProgressivo);
                    }
                    ListaLivelliElementi = provider.CaricaLivelliElementi(LivelloCorrente.Id);
                    break;
                default:
                    break;
            }
            // Runs in every case, so the current level's element list always reflects the provider
            // after the operation.
            ListaLivelliElementi = provider.CaricaLivelliElementi(LivelloCorrente.Id);
        }
        /// <summary>
        /// Offers the full element list from the provider and resets the choice: no element,
        /// progressive 0, and the apply-to-all-levels option switched on.
        /// </summary>
        internal void CaricaElementiLivelli()
        {
            ListaElementi = provider.CaricaElementiLivelli();
            ElementoId = 0;
            ElementoATutti = true;
            ElementoProgressivo = 0;
        }
        /// <summary>
        /// Restricts the choices to the elements already attached to the current level. Only Id and
        /// Codice are filled in each entry. The choice is reset the same way as in
        /// CaricaElementiLivelli.
        /// </summary>
        internal void CaricaElementiLivello()
        {
            ListaElementi = new List<ElementiRetributivi>();
            foreach (var item in ListaLivelliElementi)
            {
                ListaElementi.Add(new ElementiRetributivi { Id = item.IdElemento, Codice = item.Codice });
            }
            ElementoId = 0;
            ElementoATutti = true;
            ElementoProgressivo = 0;
        }
        /// <summary>
        /// Saves through the same enable rule as the save command and returns false without saving
        /// when the level is invalid or its code is taken. Unlike AggiornaLivelli it stays on the
        /// page.
        /// </summary>
        internal Boolean AggiornaLivello()
        {
            if (!AbilitaAggiornaLivelliCommand()) return false;
            return provider.AggiornaLivelli(LivelloCorrente);
        }
        #endregion
        #region pag Minimi
        /// <summary>
        /// Loads the data before showing the page. The page then builds bridator grid in
        /// CaricaDatiGestioneMinimi from ListaMinimi and ListaColonneMinimi. The reference date
        /// starts at today and no province is selected.
        /// </summary>
        internal void VediPageMinimi()
        {
            ListaMinimi = provider.LeggiMinimi(ContrattoCorrente.Id);
            ListaColonneMinimi = provider.LeggiColonneMinimi(ContrattoCorrente.Id);
            InfoPage.VediPage<UCContrattiLivelliGestioneMinimi>(ListaUC, this);
            DecorrenzaMinimi = DateTime.Today;
            ProvinciaMinimi = null;
        }
        /// <summary>
        /// Rebuilds the whole grid each time, clearing the previous children first. This lets it be
        /// called again after the date, province or company changes. It reads the top of ListaUC,
        /// so the minimums page must be on top.
        /// </summary>
        public void CaricaDatiGestioneMinimi()
        {
            var pagina = ListaUC.Peek() as UCContrattiLivelliGestioneMinimi;
            pagina.stackLivelli.Children.Clear();
            // The first column holds the header "Livello" and one code per level. It uses the same
            // Ordine sort as the value columns so each row lines up with its level.
            UCContrattiLivelliGestioneMinimiColonna stacklivelli = new UCContrattiLivelliGestioneMinimiColonna();
            TextBlock t = new TextBlock();
            t.Text = "Livello";
            t.Width = 65;
            t.Height = 23;
            stacklivelli.stackValori.Children.Add(t);
            foreach (var item in ListaMinimi.OrderBy(o => o.Ordine))
            {
                t = new TextBlock();
                t.Text = item.CodiceLivello;
                t.Width = 65;
                t.Height = 23;
                t.VerticalAlignment = VerticalAlignment.Stretch;
                stacklivelli.stackValori.Children.Add(t);
            }
            pagina.stackLivelli.Children.Add(stacklivelli);
            foreach (var colonna in ListaColonneMinimi)
            {
                stacklivelli = new UCContrattiLivelliGestioneMinimiColonna();
                t = new TextBlock();
                t.Text = colonna.CodiceElemento;
                // "(*)" marks a company-specific column, and the tooltip shows the element's Id.
                if (colonna.swAzienda) t.Text += "(*)";
                t.ToolTip = new ToolTip { Content = colonna.IdElemento.ToString() };
                t.TextAlignment = TextAlignment.Center;
                t.Width = 90;
                t.Height = 23;
                stacklivelli.stackValori.Children.Add(t);
                // A column that needs a province (none chosen, null or 0) or a company (none
                // chosen) cannot receive new values. Existing values can still be displayed.
                Boolean swElementoInProv = true;
                if (colonna.swProvincia && (ProvinciaMinimi == null || ProvinciaMinimi == 0)) swElementoInProv = false;
                if (colonna.swAzienda && IdAziendaMinimi == null) swElementoInProv = false;
                foreach (var livello in ListaMinimi.OrderBy(o=>o.Ordine))
                {
                    Boolean swElementoInCombo = false;
                    // FirstOrDefault returns 0 when the level does not include the element, so the
                    // level is flagged only when the element's Id appears in its list.
                    if (livello.ListaElementi.FirstOrDefault(x => x == colonna.IdElemento) != 0) swElementoInCombo = true;
                    TextBox tt = new TextBox();
                    tt.Tipo = TipoTexbox.Numerico;
                    tt.CifreIntere = 5;
                    tt.CifreDecimali = 2;
                    Minimo minimo = null;
                    var ListaTemporanea = new ObservableCollection<Minimo>();
                    // Picks the value in force on DecorrenzaMinimi, which is the latest one dated
                    // on or before it. For province or company columns it also filters by the
                    // chosen one. Example: values dated the 1st of the first and seventh months,
                    // with a reference date in the third month, show the first one. With no
                    // province chosen in a province column the list stays empty.
                    if (colonna.swProvincia)
                    {
                        if (ProvinciaMinimi != null && ProvinciaMinimi != 0)
                            ListaTemporanea = new ObservableCollection<Minimo>(livello.ListaMinimi.Where(x => x.IdElemento == colonna.IdElemento && x.IdProvincia == ProvinciaMinimi && x.Decorrenza <= DecorrenzaMinimi).OrderBy(o => o.Decorrenza));
                    }
                    else if (colonna.swAzienda)
                    {
                        if (IdAziendaMinimi != null)
                            ListaTemporanea = new ObservableCollection<Minimo>(livello.ListaMinimi.Where(x => x.IdElemento == colonna.IdElemento && x.IdAzienda == IdAziendaMinimi && x.Decorrenza <= DecorrenzaMinimi).OrderBy(o => o.Decorrenza));
                    }
                    else ListaTemporanea = new ObservableCollection<Minimo>(livello.ListaMinimi.Where(x => x.IdElemento == colonna.IdElemento && x.Decorrenza <= DecorrenzaMinimi).OrderBy(o => o.Decorrenza));
                    if (ListaTemporanea.Count != 0) minimo = ListaTemporanea.Last();
                    if (minimo != null || minimo != null)
                    {
                        // A value already in force is shown bound but cannot take focus, so it is
                        // not edited from this grid.
                        tt.Focusable = false;
                        ImpostaBinding(tt, minimo);
                    }
                    else
                    {
                        // An empty cell can take focus only when the province or company context
                        // is complete and the level includes the element. Only then is a new
                        // Minimo, dated DecorrenzaMinimi, bound so that typing fills it. The new
                        // Minimo carries the province when one is chosen, but not the company.
                        tt.Focusable = false;
                        if (swElementoInProv)
                            tt.Focusable = swElementoInCombo;
                        if (minimo == null && swElementoInProv && swElementoInCombo)
                        {
                            minimo = new Minimo
                            {
                                IdElemento = colonna.IdElemento,
                                Decorrenza = DecorrenzaMinimi,
                                IdLivello = livello.IdLivello,
                            };
                            if (ProvinciaMinimi != null && ProvinciaMinimi != 0)
                                minimo.IdProvincia = ProvinciaMinimi;
                            ImpostaBinding(tt, minimo);
                        }
                        // Empty cells are grey whether or not they accept input.
                        tt.Background = Brushes.LightGray;
                    }
                    tt.Width = 90;
                    tt.Height = 23;
                    stacklivelli.stackValori.Children.Add(tt);
                    stacklivelli.Background = Brushes.Transparent;
                }
                pagina.stackLivelli.Children.Add(stacklivelli);
            }
            // Keeps the rebuilt panel in a field so the rest of the view model can reach the
            // cells.
            this.stacklivelli = pagina.stackLivelli;
        }
        /// <summary>
        /// Wired to each cell on the element page, so a left click puts keyboard focus in the
        /// clicked box.
        /// </summary>
        private void t_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            var textBox = sender as TextBox;
            textBox.Focus();
        }
        /// <summary>
        /// Binds the box text to Minimo.Valore using the current thread culture with a comma as
        /// decimal separator. The Decorrenza tooltip is added only when Valore is non-zero, so
        /// blank cells have none.
        /// </summary>
        private void ImpostaBinding(TextBox t, Minimo minimo)
        {
            Binding b = new Binding();
            b.Source = minimo;
            b.Path = new PropertyPath("Valore");
            b.ConverterCulture = System.Threading.Thread.CurrentThread.CurrentCulture;
            b.ConverterCulture.NumberFormat.NumberDecimalSeparator = ",";
            t.SetBinding(TextBox.TextProperty, b);
            if (minimo.Valore != 0)
            {
                ToolTip tool = new ToolTip();
                tool.Content = minimo.Decorrenza;
                t.ToolTip = tool;
            }
        }
        /// <summary>
        /// Pops the minimums page off ListaUC.
        /// </summary>
        internal void EsciPageMinimi()
        {
            InfoPage.EsciPage(ListaUC);
        }
        #endregion
        #region pag Elementi Importi
        internal void ModificaMinimi()
        {
            // Puts CaricaDatiGestioneElemento in minimums mode, so it reads ListaMinimi rather
            // than ListaImporti.
            swGestioneAltriImporti = false;
            ColonneMinimi colonnacorrente = ListaColonneMinimi.FirstOrDefault(x => x.IdElemento == ElementoId);
            // If the selected element is not one of the columns, the dialog starts on the first
            // column.
            if (colonnacorrente == null) ElementoId = ListaColonneMinimi.First().IdElemento;
            WPFElementiMinimi Importi = new WPFElementiMinimi(this);
            Importi.ShowDialog();
            // If the dialog leaves ElementoId at 0, no page is opened.
            if (ElementoId == 0) return;
            if (ListaElementi == null) ListaElementi = provider.CaricaElementiLivelli();
            colonnacorrente = ListaColonneMinimi.FirstOrDefault(x => x.IdElemento == ElementoId);
            ElementoRetributivoCorrente = ListaElementi.FirstOrDefault(z => z.Id == ElementoId);
            // Elements with TipoCalcolo "C" open the calculation page with their calculation rows.
            // Any other type opens the single-element grid dated on the 1st of DecorrenzaMinimi's
            // month; for example, a reference date on the 17th becomes the 1st.
            if (ElementoRetributivoCorrente.TipoCalcolo != "C")
            {
                InfoPage.VediPage<UCContrattiLivelliGestioneElemento>(ListaUC, this);
                DecorrenzaElemento = new DateTime(DecorrenzaMinimi.Year, DecorrenzaMinimi.Month,1);
                // The province carries over from the minimums page only for province columns;
                // otherwise it is cleared.
                if (!ListaColonneMinimi.First(x => x.IdElemento == ElementoId).swProvincia) ProvinciaElemento = null;
                else ProvinciaElemento = ProvinciaMinimi;
            }
            else
            {
                ListaElementiCalcolo = provider.CaricaElementiCalcoli(ContrattoCorrente.Id, ElementoId);
                InfoPage.VediPage<UCContrattiElementiCalcoli>(ListaUC, this);
            }
        }
        /// <summary>
        /// Builds a two-column grid: level codes plus the single element ElementoId. Unlike the
        /// minimums grid, it matches Decorrenza exactly against DecorrenzaElemento. As a result, it
        /// shows only values starting on that day, and any other level gets a blank new Minimo to
        /// fill in.
        /// </summary>
        public void CaricaDatiGestioneElemento()
        {

            var pagina = ListaUC.Peek() as UCContrattiLivelliGestioneElemento;
            pagina.stackLivelli.Children.Clear();
            UCContrattiLivelliGestioneMinimiColonna stacklivelli = new UCContrattiLivelliGestioneMinimiColonna();
            TextBlock t = new TextBlock();
            t.Text = "Livello";
            t.Width = 65;
            t.Height = 23;
            stacklivelli.stackValori.Children.Add(t);
            foreach (var item in ListaMinimi.OrderBy(o => o.Ordine))
            {
                t = new TextBlock();
                t.Text = item.CodiceLivello;
                t.Width = 65;
                t.Height = 23;
                t.VerticalAlignment = VerticalAlignment.Stretch;
                stacklivelli.stackValori.Children.Add(t);
            }
            pagina.stackLivelli.Children.Add(stacklivelli);
            var colonna = ListaColonneMinimi.First(x => x.IdElemento == ElementoId);
            stacklivelli = new UCContrattiLivelliGestioneMinimiColonna();
            t = new TextBlock();
            t.Text = colonna.CodiceElemento;
            t.TextAlignment = TextAlignment.Center;
            t.Width = 90;
            t.Height = 23;
            stacklivelli.stackValori.Children.Add(t);
            TextBox PrimoTextBox = null;
            foreach (var livello in ListaMinimi.OrderBy(o => o.Ordine))
            {
                Boolean swElementoInCombo = false;
                // When editing other amounts, every level is editable whatever elements it lists.
                if (!swGestioneAltriImporti)
                {
                    if (livello.ListaElementi.FirstOrDefault(x => x == colonna.IdElemento) != 0) swElementoInCombo = true;
                }
                else
                    swElementoInCombo = true;
                TextBox tt = new TextBox();
                tt.MouseLeftButtonDown += new MouseButtonEventHandler(t_MouseLeftButtonDown);
                tt.Tipo = TipoTexbox.Numerico;
                tt.CifreIntere = 5;
                tt.CifreDecimali = 2;
                if (PrimoTextBox == null) PrimoTextBox = tt;
                Minimo minimo = null;
                var ListaTemporanea = new ObservableCollection<Minimo>();
                // In minimums mode the value comes from the level's own list, filtered by province
                // or company as on the minimums page. In the other mode a Minimo is built for each
                // level and prefilled from ListaImporti.
                if (!swGestioneAltriImporti)
                {
                    if (colonna.swProvincia)
                    {
                        if (ProvinciaElemento != null && ProvinciaElemento != 0)
                            ListaTemporanea = new ObservableCollection<Minimo>(livello.ListaMinimi.Where(x => x.IdElemento == colonna.IdElemento && x.IdProvincia == ProvinciaElemento && x.Decorrenza == DecorrenzaElemento).OrderBy(o => o.Decorrenza));
                    }
                    else if (colonna.swAzienda)
                    {
                        if (IdAziendaMinimi != null)
                            ListaTemporanea = new ObservableCollection<Minimo>(livello.ListaMinimi.Where(x => x.IdElemento == colonna.IdElemento && x.IdAzienda == IdAziendaMinimi && x.Decorrenza == DecorrenzaElemento).OrderBy(o => o.Decorrenza));
                    }
                    else ListaTemporanea = new ObservableCollection<Minimo>(livello.ListaMinimi.Where(x => x.IdElemento == colonna.IdElemento && x.Decorrenza == DecorrenzaElemento).OrderBy(o => o.Decorrenza));
                    if (ListaTemporanea.Count != 0) minimo = ListaTemporanea.Last();
                }
                else
                {
                    minimo = new Minimo();
                    minimo.IdElemento = colonna.IdElemento;
                    minimo.Decorrenza = DecorrenzaElemento;
                    minimo.IdLivello = livello.IdLivello;
                    if (ProvinciaElemento != null && ProvinciaElemento != 0)
                        minimo.IdProvincia = ProvinciaElemento;
                    // Prefills from ListaImporti and keeps bridator Id in IdValore, so a later save can
                    // update that value rather than add a new one.
                    ValoriPaga valore = ListaImporti.FirstOrDefault(x => x.IdElemento == colonna.IdElemento && x.Decorrenza == DecorrenzaElemento && x.IdLivello == livello.IdLivello);
                    if (valore != null)
                    {
                        minimo.Valore = valore.Valore;
                        minimo.IdValore = valore.Id;
                    }
                }
                // Editability depends only on whether the level includes the element, so existing
                // values can be changed here, unlike on the minimums page.
                tt.Focusable = swElementoInCombo;
                if (minimo != null || minimo != null)
                {
                    ImpostaBinding(tt, minimo);
                }
                else
                {
                    tt.IsEnabled = true;
                    // A level that does not include the element gets an unbound grey box. A level
                    // that does include it gets a new Minimo for DecorrenzaElemento, with the
                    // province when one is set.
                    if (minimo == null && swElementoInCombo)
                    {
                        minimo = new Minimo();
                        minimo.IdElemento = colonna.IdElemento;
                        minimo.Decorrenza = DecorrenzaElemento;
                        minimo.IdLivello = livello.IdLivello;
                        if (ProvinciaElemento != null && ProvinciaElemento != 0)
                            minimo.IdProvincia = ProvinciaElemento;
                        ImpostaBinding(tt, minimo);
                    }
                    tt.Background = Brushes.LightGray;
                }
                tt.Width = 90;
                tt.Height = 23;
                stacklivelli.stackValori.Children.Add(tt);
                stacklivelli.stackValori.MouseLeftButtonDown += new MouseButtonEventHandler(stackValori_MouseLeftButtonDown);
                Panel.SetZIndex(tt, 1000);
            }
            stacklivelli.MouseLeftButtonDown += new MouseButtonEventHandler(colonnalivelli_MouseLeftButtonDown);
            Panel.SetZIndex(stacklivelli, -2000);
            Panel.SetZIndex(stacklivelli.stackValori, -1000);
            pagina.stackLivelli.Children.Add(stacklivelli);
            // Keeps the element panel in a field, separate from the minimums panel stored in
            // stacklivelli.
            stackelemento = pagina.stackLivelli;
        }
        private void stackValori_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
        }
        private void colonnalivelli_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
        }
        
        /// <summary>
        /// Pops the element page off ListaUC.
        /// </summary>
        internal void EsciPageElemento()
        {
            InfoPage.EsciPage(ListaUC);
        }
        #endregion
    }
}
