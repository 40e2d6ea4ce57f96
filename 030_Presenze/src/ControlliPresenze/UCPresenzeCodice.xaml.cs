/*
 * Edits one presence-code row of a day: a code combo (cmbCodice) and an hours box (txtOre), both
 * bound to the PresenzeGestioneCodici model passed to the constructor. Focus and mouse handlers
 * decide when the row is enabled, disabled or needs an hours check, and report this by raising the
 * Abilita, Disabilita and VerificaOre events, which the matching DelegateCommands also raise.
 * State is shared through static fields on Presenze.LibreriaPresenze.Libreria: a mouse-click flag,
 * the current element and the enable mode (Normale or OreAZero). Most handlers return early while
 * Shift is held, so Shift+Tab moves back without checks.
 */
using Libreria;
using Controlli.Command;
using Libreria.Model;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Microsoft.EntityFrameworkCore;
using Presenze.Model;
using Presenze.LibreriaPresenze;
using Controlli;
using Microsoft.Win32;

namespace Presenze.ControlliPresenze
{
    /// <summary>
    /// Logica di interazione per UCPresenzeCodice.xaml
    /// </summary>
    public partial class UCPresenzeCodice : UserControl
    {
        /// <summary>
        /// Row model being edited; the constructor also makes it the DataContext.
        /// </summary>
        private PresenzeGestioneCodici modelcodici;
        /// <summary>
        /// Day model whose PresenzeGestioneCodici list is read when the combo loses focus with a
        /// selection, so it must be assigned before that happens.
        /// </summary>
        public Presenze.Model.Presenze PresenzeGestione;
        /* Gestione componente */

        public UCPresenzeCodice()
        {
            // Only builds the visual tree; with this constructor the model, DataContext and
            // commands stay unassigned.
            InitializeComponent();
        }

        public UCPresenzeCodice(PresenzeGestioneCodici model)
        {
            InitializeComponent();
            modelcodici = model;
            DataContext = model;
            // Each command just raises the matching event and can always execute.
            AbilitaUCPresenzeCodiceCommand = new DelegateCommand((object o) => AbilitaCommand(), (object o) => true);
            DisabilitaUCPresenzeCodiceCommand = new DelegateCommand((object o) => DisabilitaCommand(), (object o) => true);
            VerificaOreUCPresenzeCodiceCommand = new DelegateCommand((object o) => VerificaOreCommand(), (object o) => true);
            // A code chosen through the search button resets the mouse-click flag, so the later
            // focus loss still raises Abilita.
            cmbCodice.btnRicercaClicked += cmbCodice_btnRicercaClicked;
            // For this licence value the code and the hours are drawn in bold.
            if (InfoGlobali.LicenzaUso == "29")
            {
                cmbCodice.FontWeight = FontWeights.Bold;
                txtOre.FontWeight = FontWeights.Bold;
            }
        }

        public event EventHandler AbilitaUCPresenzeCodice;
        private void AbilitaCommand()
        {
            // Raises the event with no null check, so every constructor-built instance needs a
            // subscriber before bridator commands run.
            AbilitaUCPresenzeCodice(this, EventArgs.Empty);
        }
        public DelegateCommand AbilitaUCPresenzeCodiceCommand { get; private set; }

        public event EventHandler DisabilitaUCPresenzeCodice;
        private void DisabilitaCommand()
        {
            DisabilitaUCPresenzeCodice(this, EventArgs.Empty);
        }
        public DelegateCommand DisabilitaUCPresenzeCodiceCommand { get; private set; }

        public event EventHandler VerificaOreUCPresenzeCodice;
        private void VerificaOreCommand()
        {
            VerificaOreUCPresenzeCodice(this, EventArgs.Empty);
        }
        public DelegateCommand VerificaOreUCPresenzeCodiceCommand { get; private set; }

        private void cmbCodice_btnRicercaClicked(object sender, RoutedEventArgs e)
        {
            // Stores the sender as the shared current element and marks the selection as not made
            // by mouse.
            Presenze.LibreriaPresenze.Libreria.Corrente = sender as UIElement;
            Presenze.LibreriaPresenze.Libreria.ClickMousecmbCodice = false;
        }

        private void cmbCodice_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Shift held means backward navigation, so no check or event runs.
            if (Keyboard.Modifiers == ModifierKeys.Shift)
                return;
            Presenzecodici newcodice = (Presenzecodici)cmbCodice.SelectedItem;
            if (newcodice == null)
            {
                // An empty selection clears the hours, asks for an hours check and disables the
                // row, in that order.
                modelcodici.Valore = null;
                VerificaOreCommand();
                DisabilitaCommand();
                return;
            }

            // Collects the codes already set on the day's rows, skipping rows that have no code.
            ObservableCollection<Presenzecodici> listaCodiciPresenza = new ObservableCollection<Presenzecodici>();
            foreach (PresenzeGestioneCodici item in PresenzeGestione.PresenzeGestioneCodici)
            {
                if (item.CodicePresenza == null) continue;
                listaCodiciPresenza.Add(item.CodicePresenza);
            }

            if (listaCodiciPresenza.Count() > 0)
			{
                if (cmbCodice.SelectedItem != cmbCodice.SelectedItem) 
                { 
                if (listaCodiciPresenza.Contains(newcodice))
                {
                    MessageBox.Show("Attenzione codice già presente per questo giorno", InfoGlobali.TitoloMessaggio);
                    e.Handled = true;
                    return;
                }
                }
            }

            // Codes that take hours move focus to txtOre; others clear the hours and take txtOre
            // out of focus navigation.
            if (newcodice.swInputOre)
            {
                // Attiva txtOre .. in input utente solo se selezionabile se già focusable vuol dire che ha il focus
                if (!txtOre.Focusable)
                {
                    txtOre.Focusable = true;
                    txtOre.Focus();
                }
                // Sets the shared enable mode to Normale before Abilita is raised at the end.
                Presenze.LibreriaPresenze.Libreria.TipoAbilitaUCPresenzeCodice = Presenze.LibreriaPresenze.Libreria.ETipoAbilitaUCPresenzeCodice.Normale;
            }
            else
            {
                // Azzera valore e disattiva txtOre
                modelcodici.Valore = null;
                txtOre.Focusable = false;
                cmbCodice.SelectedItem = cmbCodice.SelectedItem;
                VerificaOreCommand();
                // OreAZero is the mode left in shared state for a code without hours input.
                Presenze.LibreriaPresenze.Libreria.TipoAbilitaUCPresenzeCodice = Presenze.LibreriaPresenze.Libreria.ETipoAbilitaUCPresenzeCodice.OreAZero;
            }

            // Non avvio la abilitazione perchè è un click del mouse
            if (!Presenze.LibreriaPresenze.Libreria.ClickMousecmbCodice)
                AbilitaCommand();
        }

        private void cmbCodice_PreviewMouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            // Marks the coming focus loss as caused by a click, which stops AbilitaCommand in
            // cmbCodice_PreviewLostKeyboardFocus; the search button clears the flag again.
            Presenze.LibreriaPresenze.Libreria.ClickMousecmbCodice = true;
        }

        /// <summary>
        /// Acts only while Shift is held, the reverse of the other handlers; the event fires both
        /// when focus enters and when it leaves the box.
        /// </summary>
        private void txtOre_IsKeyboardFocusWithinChanged(object sender, DependencyPropertyChangedEventArgs e)
        {
            if (Keyboard.Modifiers != ModifierKeys.Shift)
                return;
            Presenze.LibreriaPresenze.Libreria.TipoAbilitaUCPresenzeCodice = Presenze.LibreriaPresenze.Libreria.ETipoAbilitaUCPresenzeCodice.Normale;
            AbilitaCommand();
            if (Keyboard.FocusedElement is not UIElement thecontrol)
                return;
            // Finds the code row that now holds focus, which can be a different row, and sends
            // focus to its combo when no code has been typed there.
            UCPresenzeCodice currucpresenzecodice = Presenze.LibreriaPresenze.Libreria.FindVisualParent<UCPresenzeCodice>(thecontrol);
            if (currucpresenzecodice == null)
                return;

            if (string.IsNullOrEmpty(currucpresenzecodice.cmbCodice.Text))
                currucpresenzecodice.cmbCodice.Focus();
        }

        private void txtOre_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            //Motivo di uscita dai campi tramite SHIFT + TAB     e non prendere in considerazione  la label e i campi disattivati
            if (Keyboard.Modifiers == ModifierKeys.Shift)
                return;

            // A code that takes hours can't be left with zero hours: setting Handled keeps focus
            // in txtOre until a value is entered.
            if (modelcodici.CodicePresenza != null)
            {
                if (modelcodici.CodicePresenza.swInputOre && Convert.ToDecimal(txtOre.Text) == 0)
                {
                    MessageBox.Show("Attenzione previste ore per questo codice presenza", InfoGlobali.TitoloMessaggio);
                    e.Handled = true;
                    return;
                }
            }
        }

        private void txtOre_LostFocus(object sender, RoutedEventArgs e)
        {
            if (Keyboard.Modifiers == ModifierKeys.Shift)
                return;
            // Valore is nullable, so null also raises the check: null != 0 is true, while an
            // explicit 0 skips it.
            if (modelcodici.Valore != 0) VerificaOreCommand();
        }

        private void txtOre_GotFocus(object sender, RoutedEventArgs e)
        {
            if (Keyboard.Modifiers == ModifierKeys.Shift)
                return;
        }

        /// <summary>
        /// Hides UIElement.Focus, so only calls made through this type land on the combo; under
        /// Shift it returns false without moving focus.
        /// </summary>
        public bool? Focus()
        {
            if (Keyboard.Modifiers == ModifierKeys.Shift)
                return false;
            return cmbCodice.Focus();
        }

    }
}
