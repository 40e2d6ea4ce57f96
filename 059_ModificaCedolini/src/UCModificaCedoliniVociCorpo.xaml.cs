/*
 * Lists and edits the body lines of the view model's current payslip. A double-click picks an
 * existing line for editing, and the add button starts a new line numbered after the highest
 * order. The update and delete buttons add the current line to the payslip's list or remove it,
 * then clear the current line and lock editing again. Each time the control loads, the current
 * line is reset to null.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media.Animation;
using ModificaCedolini.VVModel;
using ModificaCedolini.Model;
namespace ModificaCedolini
{
    /// <summary>
    /// Interaction logic for UCModificaCedoliniVociCorpo.xaml
    /// </summary>
    public partial class UCModificaCedoliniVociCorpo : UserControl
    {
        
        private ModificaCedoliniVVM model = null;
        public UCModificaCedoliniVociCorpo(ModificaCedoliniVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.VocecorpoCorrente = null;
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listView1.SelectedItem == null) return;
            // The selected line is edited in place, not cloned, so bridator changes reach the payslip's
            // list right away.
            model.VocecorpoCorrente = (listView1.SelectedItem as Cedolinicorpo);
            model.VocecorpoModificabile = true;
        }

        private void btnAggiungivoce_Click(object sender, RoutedEventArgs e)
        {
            model.VocecorpoCorrente = new Cedolinicorpo();
            int ordine = 0;
            // Example: with lines ordered 1, 4 and 2, the highest is 4, so the new line gets 5;
            // with no lines it gets 1.
            if (model.CedolinoCorrente.VociCorpo.Count() != 0)
                ordine = Libreria.FunzioniNumeriche.ToInt(model.CedolinoCorrente.VociCorpo.OrderByDescending(o => o.Ordine).First().Ordine);
            ordine++;
            model.VocecorpoCorrente.Ordine = ordine;
            model.VocecorpoModificabile = true;}

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
                // The chosen item's id is copied onto the line so that the id and the reference
                // agree before the line is stored.
                if (model.VocecorpoCorrente.Voce != null)
                    model.VocecorpoCorrente.IdVoce = model.VocecorpoCorrente.Voce.Id;
                else
                    model.VocecorpoCorrente.Voce = null;
                // IndexOf stops an edited existing line from being added twice; only a new line is
                // appended.
                if (model.CedolinoCorrente.VociCorpo.IndexOf(model.VocecorpoCorrente)<0)
                    model.CedolinoCorrente.VociCorpo.Add(model.VocecorpoCorrente);
                model.VocecorpoCorrente = new Cedolinicorpo();
                model.VocecorpoCorrente = null;
                model.VocecorpoModificabile = false;
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            if (model.CedolinoCorrente.VociCorpo.IndexOf(model.VocecorpoCorrente) >= 0)
                model.CedolinoCorrente.VociCorpo.Remove(model.VocecorpoCorrente);
            model.VocecorpoCorrente = new Cedolinicorpo();
            model.VocecorpoCorrente = null;
            model.VocecorpoModificabile = false;
        }
    }
}
