/*
 * Code-behind for the activation control. It binds the control to the view model, stamps the
 * Cliente with the machine serial from HardDriveInfo, and keeps each module's Selezionato flag in
 * step with its expiry date as the user edits, clicks or ticks. Each handler finds its module by
 * the Byte Id held in the sender's Tag.
 */
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Attivazione.VVModel;
using Libreria;

namespace Attivazione
{
    /// <summary>
    /// Interaction logic for ucattivazione.xaml
    /// </summary>
    public partial class UCAttivazione : UserControl
    {
        AttivazioneVVM model = null;

        public UCAttivazione(AttivazioneVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = this.model;
            Libreria.HardDriveInfo hd = new Libreria.HardDriveInfo();
            // Seriale is filled here at construction, not by the provider, and AggiornaCliente
            // does not save it.
            model.ClienteCorrente.Seriale=hd.SerialZENRELOR;
            
        }

        private void TextBox_LostFocus(object sender, RoutedEventArgs e)
        {
            (sender as TextBox).GetBindingExpression(TextBox.TextProperty).UpdateSource();
            // UpdateSource above has already pushed the typed text into DataScadenza, so the check
            // below sees the new date, and clearing the box unticks the module.
            TextBox temp = sender as TextBox;
            // The Tag must hold a boxed byte or the cast throws. An Id not found in ListaModuli
            // yields null, and the next line then throws.
            var res = model.ClienteCorrente.ListaModuli.FirstOrDefault(z => z.Id == (Byte)temp.Tag);
            if (res.DataScadenza.HasValue)
            {
                res.Selezionato = true;
            }
            else
            {
                res.Selezionato = false;
            }
        }

        private void TextBlock_MouseDown(object sender, MouseButtonEventArgs e)
        {
            
            TextBlock temp = sender as TextBlock;
            var res = model.ClienteCorrente.ListaModuli.FirstOrDefault(z => z.Id == (Byte)temp.Tag);
            if (!res.Selezionato)
            {
                // Clicking the label toggles the module: an unticked one gets the Cliente's
                // DataAttivazione as its expiry, and a ticked one loses its date.
                res.DataScadenza = res.DataScadenza = model.ClienteCorrente.DataAttivazione;
                res.Selezionato = true;
            }
            else
            {
                res.DataScadenza = null;
                res.Selezionato = false;
            }
        }


        private void CheckBox_Click(object sender, RoutedEventArgs e)
        {
            CheckBox temp = sender as CheckBox;
            var res = model.ClienteCorrente.ListaModuli.FirstOrDefault(z => z.Id == (Byte)temp.Tag);
            // Selezionato is read as the state after the click, so a tick stamps DataAttivazione
            // and an untick clears the expiry.
            if (res.Selezionato)
            {
                res.DataScadenza = model.ClienteCorrente.DataAttivazione;
                res.Selezionato = true;
            }
            else
            {
                res.DataScadenza = null;
                res.Selezionato = false;
            }
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            txtRagionprineVane.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("Attivazione");
        }
    }
}
