/*
 * Dialog for editing the attachments of model.DatiFe. The list ListaAllegati and the string
 * Allegati describe the same files and are kept in step. Adding files through a picker or removing
 * one by double-click changes the list first and then rebuilds the string from it. OK sets
 * DialogResult, which WPF accepts only when the window was opened with ShowDialog.
 */
using FatturazioneElettronica.VVModel;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace FatturazioneElettronica
{
    /// <summary>
    /// Logica di interazione per WPFFatturazioneElettronicaAllegatiFe.xaml
    /// </summary>
    public partial class WPFFatturazioneElettronicaAllegatiFe : Window
    {
        private FatturazioneElettronicaVVM model = null;

        public WPFFatturazioneElettronicaAllegatiFe()
        {
            InitializeComponent();
        }
        public WPFFatturazioneElettronicaAllegatiFe(FatturazioneElettronicaVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            DialogResult = true;
            Close();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // With no selection, nothing is removed and the string is not rebuilt.
            if (listView1.SelectedItem == null) return;
            LibreriaMagazzino.Model.Datifeallegati tappo = listView1.SelectedItem as LibreriaMagazzino.Model.Datifeallegati;
            model.DatiFe.ListaAllegati.Remove(tappo);
            AggiornaAllegati();
        }
        /// <summary>
        /// Joins every Allegato with "|" and no trailing separator, so "a.pdf" and "b.pdf" become
        /// "a.pdf|b.pdf". An empty list gives String.Empty.
        /// </summary>
        private void AggiornaAllegati()
        {
            string nomi = String.Empty;
            foreach (var r in model.DatiFe.ListaAllegati)
            {
                if (!string.IsNullOrEmpty(nomi)) nomi += "|";
                nomi += r.Allegato;
            }
            model.DatiFe.Allegati = nomi;
        }
        private void btnAggiungi_Click(object sender, RoutedEventArgs e)
        {
            // The list is created on demand so that Add works on a record that has no attachments
            // yet.
            if (model.DatiFe.ListaAllegati == null)
                model.DatiFe.ListaAllegati = new System.Collections.ObjectModel.ObservableCollection<LibreriaMagazzino.Model.Datifeallegati>();

            // The picker opens in the server's shared folder with a "PDF" filter. A null or empty
            // result leaves both the list and the string unchanged.
            string[] files = Libreria.Varie.SceltaFile(Libreria.InfoGlobali.NomeServer + "\\" + Libreria.InfoGlobali.NomeCartellaCondivisa, "PDF");
            if (files == null || files.Count() == 0)
                return;

            // No duplicate check: a file chosen twice appears twice in the list and in the joined
            // string.
            for (int i = 0; i < files.Length; i++)
                model.DatiFe.ListaAllegati.Add(new LibreriaMagazzino.Model.Datifeallegati() { Allegato = files[i] });

            AggiornaAllegati();
        }
    }

}
