/*
 * Dialog that builds a new article code for one company. The constructor keeps only merchandise
 * groups with a non-empty Sigla and binds the window to itself. Picking a group copies its Sigla
 * into Prefisso, and the change notification refreshes the bound controls. On OK, the code is the
 * trimmed prefix followed by the next ARTICOLI number for CodiceAzienda, padded to six digits. The
 * caller reads Codice once the dialog returns true.
 */
using Controlli;
using Servizi.Model;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;

namespace Servizi
{
    /// <summary>
    /// Logica di interazione per WPFFormazioneArticolo.xaml
    /// </summary>
    public partial class WPFFormazioneArticolo : Window, INotifyPropertyChanged
    {
        private ObservableCollection<GruppiMerceologici> listagruppi;
        public ObservableCollection<GruppiMerceologici> ListaGruppi
        {
            get => listagruppi; set
            {
                listagruppi = value;
                OnPropertyChanged("ListaGruppi");
            }
        }
        private string prefisso;
        public string Prefisso
        {
            get => prefisso; set
            {
                prefisso = value; OnPropertyChanged("Prefisso");
            }
        }
        public int? IdGruppoMerceologico { get; set; }
        public string Codice { get; set; }
        public int CodiceAzienda { get; set; }
        public event PropertyChangedEventHandler PropertyChanged;
        public WPFFormazioneArticolo(ObservableCollection<GruppiMerceologici> gruppi, int codiceazienda)
        {
            InitializeComponent();
            ListaGruppi = new ObservableCollection<Model.GruppiMerceologici>(gruppi.Where(x =>!string.IsNullOrEmpty(x.Sigla)));
            CodiceAzienda = codiceazienda;
            this.DataContext = this;
        }
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            // With prefix "AB " and number 42 the result is "AB000042", and with no prefix it is
            // "000042". A number longer than six digits is kept whole, not cut.
            if (!string.IsNullOrEmpty(Prefisso))
                Codice = $"{Prefisso?.Trim()}{Libreria.Varie.GetNumerazione("ARTICOLI", CodiceAzienda, 0, 0, 0, "", true).ToString("000000")}";
            else
                Codice = Libreria.Varie.GetNumerazione("ARTICOLI", CodiceAzienda, 0, 0, 0, "", true).ToString("000000");
            // Tells the ShowDialog caller that Codice holds a confirmed value.
            this.DialogResult = true;
            this.Close();
        }

        private void cboGruppi_SelectedItemChanged(object sender, ElementoEventArgs e)
        {
            if (cboGruppi.SelectedItem != null)
            {
                GruppiMerceologici val = cboGruppi.SelectedItem as GruppiMerceologici;
                Prefisso = val.Sigla;
            }
        }
    }
}
