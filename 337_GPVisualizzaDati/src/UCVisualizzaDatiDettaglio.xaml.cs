/*
 * The detail control for one day's data lets the user edit two entries, a justification and a
 * surcharge, that feed two lists on the shared view model. When an entry box loses focus, a copy
 * of the current entry is added to its list with its code description and type letter, unless that
 * code is already listed. The entry is then reset for the next input. Double-clicking a list
 * removes the current entry, and double-clicking the label asks the model to jump to a date.
 */
using GPCalcoloDati.Model;
using GPVisualizzaDati.Model;
using GPVisualizzaDati.VVModel;
using Libreria;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace GPVisualizzaDati
{
    /// <summary>
    /// Interaction logic for UCGPVisualizzaDatiDettaglio.xaml
    /// </summary>
    public partial class UCGPVisualizzaDatiDettaglio : System.Windows.Controls.UserControl
    {
        GPVisualizzaDatiVVM model = null;
        public UCGPVisualizzaDatiDettaglio()
        {
            this.InitializeComponent();
        }

        public UCGPVisualizzaDatiDettaglio(GPVisualizzaDatiVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }

        private void TextBox_LostFocus(object sender, RoutedEventArgs e)
        {
            // An empty entry or code 0 returns early, so the typed values are kept.
            if (model.GiustificativoCorrente == null) return;
            if (model.GiustificativoCorrente.IdPresenzeCodici == 0) return;
            // A copy is stored, so the listed row is not the object bound to the entry fields.
            GPCalcoloDati.Model.Gpdatigiornalieridettaglio record = model.GiustificativoCorrente.Clone() as GPCalcoloDati.Model.Gpdatigiornalieridettaglio;
            if (model.ListaGPDatiGiornalieriGiustificativi == null) model.ListaGPDatiGiornalieriGiustificativi = new ObservableCollection<GPCalcoloDati.Model.Gpdatigiornalieridettaglio>();
            // Codes are unique per list: entering code 5 when 5 is already listed adds nothing,
            // but the entry is still cleared below.
            if (model.ListaGPDatiGiornalieriGiustificativi.FirstOrDefault(z => z.IdPresenzeCodici == record.IdPresenzeCodici) == null)
            {
                record.PresenzeCodiciDescrizione = model.ListaPresenzeCodici.FirstOrDefault(z => z.Id == record.IdPresenzeCodici).Descrizione;
                // The type letter G marks rows of the justification list, and the surcharge
                // handler uses M.
                record.Tipo = "G";
                model.ListaGPDatiGiornalieriGiustificativi.Add(record);
            }
            model.GiustificativoCorrente = new GPVisualizzaDati.Model.Gpdatigiornalieridettaglio();
        }

        private void ListView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // This removes whatever entry is current, and the Count check skips an empty list. A
            // fresh entry is then bound.
            if (model.ListaGPDatiGiornalieriGiustificativi.Count()>0) model.ListaGPDatiGiornalieriGiustificativi.Remove(model.GiustificativoCorrente);
            model.GiustificativoCorrente = new GPVisualizzaDati.Model.Gpdatigiornalieridettaglio();
        }

        private void ListView2_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (model.ListaGPDatiGiornalieriMaggiorazioni.Count()>0) model.ListaGPDatiGiornalieriMaggiorazioni.Remove(model.MaggiorazioneCorrente);
            model.MaggiorazioneCorrente = new GPVisualizzaDati.Model.Gpdatigiornalieridettaglio();
        }

        private void TextBox_LostFocus_1(object sender, RoutedEventArgs e)
        {
            if (model.MaggiorazioneCorrente == null) return;
            if (model.MaggiorazioneCorrente.IdPresenzeCodici == 0) return;
            GPCalcoloDati.Model.Gpdatigiornalieridettaglio record = model.MaggiorazioneCorrente.Clone() as GPCalcoloDati.Model.Gpdatigiornalieridettaglio;
            if (model.ListaGPDatiGiornalieriMaggiorazioni == null) model.ListaGPDatiGiornalieriMaggiorazioni = new ObservableCollection<GPCalcoloDati.Model.Gpdatigiornalieridettaglio>();
            // The same duplicate rule as the justification list applies here to surcharge codes.
            if (model.ListaGPDatiGiornalieriMaggiorazioni.FirstOrDefault(z => z.IdPresenzeCodici == record.IdPresenzeCodici) == null)
            {
                record.PresenzeCodiciDescrizione = model.ListaPresenzeCodici.FirstOrDefault(z => z.Id == record.IdPresenzeCodici).Descrizione;
                record.Tipo = "M";
                model.ListaGPDatiGiornalieriMaggiorazioni.Add(record);
            }
            model.MaggiorazioneCorrente = new GPVisualizzaDati.Model.Gpdatigiornalieridettaglio();
        }

        private void label1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.VaiAData();
        }
    }
}
