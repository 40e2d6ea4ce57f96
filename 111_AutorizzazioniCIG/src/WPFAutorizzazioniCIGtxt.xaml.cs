/*
 * A dialog that edits the model's current SR41 record through data binding. The constructor copies
 * that record's values into a separate snapshot so that Annulla can put them back, while OK keeps
 * the edits. AggiungiMese asks for a year and a month, then appends a clone of the current record
 * with the weekly values cleared. Cancella removes the current record from the list and deletes it
 * through the model only if it already has an Id.
 */
using Controlli;
using Libreria;
using System;
using System.Windows;
using AutorizzazioniCIG.Model;

namespace AutorizzazioniCIG
{
    public partial class WPFAutorizzazioniCIGtxt : Window
    {
        /// <summary>
        /// A separate object holding the values from when the dialog opened, so edits made through
        /// the bindings do not reach it.
        /// </summary>
        Model.Autorizzazionicigsr41 precedente;
        VVModel.AutorizzazioniCIGVVM model;

        public WPFAutorizzazioniCIGtxt(VVModel.AutorizzazioniCIGVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
            precedente = new Model.Autorizzazionicigsr41();
            GestioneDB.CopiaProprieta(model.SR41Corrente, precedente);
        }

        #region Metodi interni
        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            DialogResult = true;
            Close();
        }

        private void btnAnnulla_Click(object sender, RoutedEventArgs e)
        {
            // Writes the snapshot values back into the same object rather than swapping it out, so
            // the bindings and the list entry stay valid.
            GestioneDB.CopiaProprieta(precedente, model.SR41Corrente);
            DialogResult = false;
            Close();
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            txtQualifica.Focus();
        }

        private void AggiungiMese_Click(object sender, RoutedEventArgs e)
        {
            // Richiedi l'anno
            Model.Autorizzazionicigsr41 clone = model.SR41Corrente;
            int anno = FunzioniNumeriche.ToInt(clone.Anno);
            int mese = FunzioniNumeriche.ToInt(clone.Mese);
            Controlli.InputBox ib = new InputBox("Imposta l'anno", TipoTexbox.Intero, 4) { Valore = anno };
            if (!ib.ShowDialog())
                return;
            anno = ib.ValoreIntero;
            // Out-of-range input ends the command silently with nothing changed; for example, 2019
            // returns here.
            if (anno < 2020 || anno > 2050)
                return;
            ib = new InputBox("Imposta il mese", TipoTexbox.Intero, 2) { Valore = mese };
            if (!ib.ShowDialog())
                return;
            mese = ib.ValoreIntero;
            if (mese < 1 || mese > 12)
                return;

            // The clone becomes the current record, so the record already in the list keeps its
            // own values.
            model.SR41Corrente = clone.Clone() as Model.Autorizzazionicigsr41;
            model.SR41Corrente.AccreditoSettimana1 = null;
            model.SR41Corrente.AccreditoSettimana2 = null;
            model.SR41Corrente.AccreditoSettimana3 = null;
            model.SR41Corrente.AccreditoSettimana4 = null;
            model.SR41Corrente.AccreditoSettimana5 = null;
            model.SR41Corrente.AccreditoSettimana6 = null;
            model.SR41Corrente.OreSettimana1 = null;
            model.SR41Corrente.OreSettimana2 = null;
            model.SR41Corrente.OreSettimana3 = null;
            model.SR41Corrente.OreSettimana4 = null;
            model.SR41Corrente.OreSettimana5 = null;
            model.SR41Corrente.OreSettimana6 = null;
            model.SR41Corrente.ImportoANF = 0;
            model.SR41Corrente.Anno = anno;
            model.SR41Corrente.Mese = mese;
            model.SR41Corrente.Tipo = 4;
            model.SR41Corrente.DataInizio = new DateTime(anno, mese, 1);
            // For example, year 2024 and month 2 give a start of 1 February and an end of 29
            // February.
            model.SR41Corrente.DataFine = model.SR41Corrente.DataInizio.AddMonths(1).AddDays(-1);
            // An Id of zero marks the record as unsaved, which lets Cancella skip the database
            // delete.
            model.SR41Corrente.Id = 0;
            model.AutorizzazioneCIGCorrente.ListaSR41.Add(model.SR41Corrente);
        }

        private void Cancella_Click(object sender, RoutedEventArgs e)
        {
            model.AutorizzazioneCIGCorrente.ListaSR41.Remove(model.SR41Corrente);
            // Only records that already have an Id reach the database.
            if (model.SR41Corrente.Id != 0)
                model.CancellaSR41();
            DialogResult = false;
            Close();
        }
        #endregion
    }
}
