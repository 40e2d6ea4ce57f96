/*
 * A WPF dialog bound directly to the shared GestoreStampeVVM that lets the user filter the
 * selectable companies, tick them one by one or all at once, and choose one attachment file. Its
 * choices are written into the model, where the caller reads them after the window closes.
 */
using GestoreStampe.Model;
using GestoreStampe.VVModel;
using Libreria;
using System;
using System.ComponentModel;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows;

namespace GestoreStampe
{
    /// <summary>
    /// Interaction logic for WPFSelezioneAziende.xaml
    /// </summary>
    public partial class WPFSelezioneAziende : Window, INotifyPropertyChanged
    {
        private GestoreStampeVVM model;

        public event PropertyChangedEventHandler PropertyChanged;

        public void OnPropertyChanged([CallerMemberName] string propertyName = null)
        {
            if (PropertyChanged != null)
            {
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }

        public WPFSelezioneAziende(GestoreStampeVVM model)
        {
            InitializeComponent();

            this.model = model;

            DataContext = model;
        }

        /// <summary>
        /// Flips the global flag and then copies the new value onto every company in the list,
        /// overriding individual ticks.
        /// </summary>
        private void chkSeleziona_Click(object sender, RoutedEventArgs e)
        {
            if (!model.SelezioneGlobale)
                model.SelezioneGlobale = true;
            else
                model.SelezioneGlobale = false;

            foreach (GestoreStampe.Model.Aziende a in model.ListaAziendeSelezionate)
                a.Selezione = model.SelezioneGlobale;
        }

        private void btnInvia_Click(object sender, RoutedEventArgs e)
        {
            // The window stays open until at least one company is ticked; it closes without
            // setting a DialogResult.
            if (model.ListaAziendeSelezionate.Count(x => x.Selezione == true) == 0)
                return;

            Close();
        }

        private void btnFile_Click(object sender, RoutedEventArgs e)
        {
            string[] nomi = Varie.SceltaFile();
            if (nomi != null)
            {
                // Only a single-file choice is stored; picking several leaves the previous name
                // unchanged.
                if (nomi.Count() == 1)
                {
                    model.NomeFileAllegati = nomi[0];
                }
            }
        }

        private void btnFiltra_Click(object sender, RoutedEventArgs e)
        {
            model.FiltraAziendeSelezionabili();
        }
    }
}
