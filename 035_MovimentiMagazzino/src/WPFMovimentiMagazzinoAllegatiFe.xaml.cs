/*
 * Lets the user edit the list of attachment files in the DatiFe data of the view-model it is
 * given. Files picked from the shared server folder with the "PDF" filter are added to
 * DatiFe.ListaAllegati, and a double-click removes the selected entry. After each change,
 * AggiornaAllegati rebuilds DatiFe.Allegati as one pipe-joined string of the paths, so the
 * collection and the string stay in step. The window binds straight to the caller's model, so
 * every edit is already in the caller's object when the window closes.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace MovimentiMagazzino
{
    /// <summary>
    /// Logica di interazione per WPFMovimentiMagazzinoAllegatiFe.xaml
    /// </summary>
    public partial class WPFMovimentiMagazzinoAllegatiFe : Window
    {
        /// <summary>
        /// Stays null with the parameterless constructor, but the add and double-click handlers
        /// dereference it, so the window only works through the constructor that receives a model.
        /// </summary>
        private VVModel.MovimentiMagazzinoVVM model = null;

        //----------------------------------------------------------------------
        // COSTRUTTORI
        //----------------------------------------------------------------------
        public WPFMovimentiMagazzinoAllegatiFe()
        {
            InitializeComponent();
        }

        public WPFMovimentiMagazzinoAllegatiFe(VVModel.MovimentiMagazzinoVVM model)
        {
            InitializeComponent();
            this.model = model;
            // Bindings in the XAML resolve against the same model instance the caller holds, so
            // nothing has to be copied back on close.
            this.DataContext = model;
        }
        //----------------------------------------------------------------------

        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            this.DialogResult = true;
            this.Close();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // A double-click on empty space leaves SelectedItem null, and in that case nothing is
            // removed.
            if (listView1.SelectedItem == null) return;
            Model.Datifeallegati ZDatifeallegati = listView1.SelectedItem as Model.Datifeallegati;
            // Removing from the bound collection updates the list at once; the joined string is
            // then rebuilt so it no longer contains this path.
            model.DatiFe.ListaAllegati.Remove(ZDatifeallegati);
            AggiornaAllegati();
        }

        //--------------------------------------------------------------------------
        // ROUTINE
        private void AggiornaAllegati()
        {
            // For example, entries "a.pdf" and "b.pdf" give "a.pdf|b.pdf", and an empty list gives
            // an empty string; the separator is added only once the string already has text.
            string zAllegati = string.Empty;
            foreach (Model.Datifeallegati zDatifeallegati in model.DatiFe.ListaAllegati)
            {
                if (!string.IsNullOrEmpty(zAllegati)) zAllegati += "|";
                zAllegati += zDatifeallegati.Allegato;
            }
            model.DatiFe.Allegati = zAllegati;
        }
        //--------------------------------------------------------------------------

        private void btnAggiungi_Click(object sender, RoutedEventArgs e)
        {
            // The collection is created on first use, so the Add calls below never meet a null
            // list.
            if (model.DatiFe.ListaAllegati == null) model.DatiFe.ListaAllegati = new System.Collections.ObjectModel.ObservableCollection<Model.Datifeallegati>();
            // The picker opens at the shared folder on the server named in InfoGlobali and returns
            // the array of chosen paths.
            string[] zSceltaFile = Libreria.Varie.SceltaFile(Libreria.InfoGlobali.NomeServer + "\\" + Libreria.InfoGlobali.NomeCartellaCondivisa, "PDF");
            // If the user cancels or picks nothing, the list and the joined string are left
            // untouched.
            if (zSceltaFile == null || zSceltaFile.Count() == 0) return;
            for (int i = 0; i < zSceltaFile.Length; i++)
                model.DatiFe.ListaAllegati.Add(new Model.Datifeallegati() { Allegato = zSceltaFile[i] });
            AggiornaAllegati();
        }
    }
}
