/*
 * Lets the user recover discarded items as manual items. A double-click copies the selected
 * discarded item into the view model's current item with Tipo M and enables its base or multiplier
 * field according to the voce type. If neither field is editable the item is added at once;
 * otherwise Aggiungi adds it after editing. Adding calculates the item, appends it to the manual
 * list and removes it from the discarded list. The window closes itself when no discarded items
 * remain.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using VVModel = CalcoloCedolini.VVModel;
using Controlli;
using System.Windows.Threading;
using Libreria;
using Model = CalcoloCedolini.Model;

namespace CalcoloCedolini
{
    /// <summary>
    /// Interaction logic for WPFCalcoloCedoliniVociScartate.xaml
    /// </summary>
    public partial class WPFCalcoloCedoliniVociScartate : Window
    {
        VVModel.CalcoloCedoliniVVM model;
        public WPFCalcoloCedoliniVociScartate(VVModel.CalcoloCedoliniVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            DisabilitaCampi();
            Close();
        }

        private void btnAggiungi_Click(object sender, RoutedEventArgs e)
        {
            if (lstScartate.SelectedItem == null)
                return;
            // Both a selection and a current item with a Voce are needed.
            if (model.VocecorpoCorrente.Voce == null)
                return;
            AggiornaVoce();
        }

        private void AggiornaVoce()
        {
            Model.Cedolinicorpo voceC = lstScartate.SelectedItem as Model.Cedolinicorpo;
            // The current item is calculated before it gets its order and joins the manual list.
            model.CalcolaVoce(model.VocecorpoCorrente);
            // The new manual item goes after the last one. Bridator order is the last item's Ordine +
            // 1, or 1 when the list is empty. This assumes the list is kept in ascending Ordine.
            int count = 1;
            if (model.ListaVocicorpoManuali.Count != 0)
                count = model.ListaVocicorpoManuali.Last().Ordine.Value + 1;
            model.VocecorpoCorrente.Ordine = count;
            model.ListaVocicorpoManuali.Add(model.VocecorpoCorrente);
            // The entry removed is the list's selected item, not the edited copy, which is a
            // clone.
            model.ListaVociScartate.Remove(voceC);
            DisabilitaCampi();
            // A fresh empty item replaces the one just added, so later edits can't reach the
            // manual list entry.
            model.VocecorpoCorrente = new Model.Cedolinicorpo();
            if (model.ListaVociScartate.Count() == 0)
                Close();
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            DisabilitaCampi();
            lstScartate.Focus();
            model.VocecorpoCorrente = new Model.Cedolinicorpo();
        }

        private void lstScartate_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (lstScartate.SelectedItem == null)
                return;
            Model.Cedolinicorpo voceC = lstScartate.SelectedItem as Model.Cedolinicorpo;
            // A clone is edited so the discarded entry stays unchanged until it is actually added.
            model.VocecorpoCorrente = voceC.Clone() as Model.Cedolinicorpo;
            model.VocecorpoCorrente.Tipo = "M";
            // Clearing first drops the editable flags left by an earlier pick before AbilitaCampi
            // sets the new ones.
            DisabilitaCampi();
            AbilitaCampi();
            MettiFocus();
        }

        private void DisabilitaCampi()
        {
            // The text boxes are disabled directly here, while AbilitaCampi only sets the model
            // flags.
            txtDatoBase.IsEnabled =false;
            txtMoltiplicatore.IsEnabled = false;
            model.DatoBaseVocecorpoModificabile = false;
            model.MoltiplicatoreVocecorpoModificabile= false;
        }

        private void AbilitaCampi()
        {
            Model.Vocipaga voce = model.VocecorpoCorrente.Voce;
            switch (voce.Tipo)
            {
                case "H":
                    if (voce.CalcoliMoltiplicatore.Count == 0)
                    {
                        model.MoltiplicatoreVocecorpoModificabile = true;
                        return;
                    }
                    break;
                case "G":
                    if (voce.CalcoliMoltiplicatore.Count == 0)
                    {
                        model.MoltiplicatoreVocecorpoModificabile = true;
                        return;
                    }
                    break;
                case "M":
                    if (voce.CalcoliMoltiplicatore.Count == 0)
                    {
                        model.MoltiplicatoreVocecorpoModificabile = true;
                        return;
                    }
                    break;
                case "I":
                case "N":
                    if (voce.CalcoliDatoBase.Count == 0)
                    {
                        model.DatoBaseVocecorpoModificabile = true;
                        return;
                    }
                    break;
                case "D":
                    model.DatoBaseVocecorpoModificabile = true;
                    model.MoltiplicatoreVocecorpoModificabile = true;
                    break;
            }
        }

        private void MettiFocus()
        {
            // With nothing editable the item needs no input and is added straight away.
            if (model.DatoBaseVocecorpoModificabile)
            {
                txtDatoBase.Focus();
            }
            else if (model.MoltiplicatoreVocecorpoModificabile)
            {
                txtMoltiplicatore.Focus();
            }
            else
                AggiornaVoce();
        }
    }
}
