/*
 * Screen that creates a series for a contract, bound to the shared CtrHotelVVM. Loading clears the
 * series room-type list. The buttons call CreazioneSerie, PrendiStagioneSerie or Esci, and a
 * duplicate button adds an exception row right under the selected room type.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using Libreria;
using CtrHotel.VVModel;
using CtrHotel.Model;

namespace CtrHotel
{
    /// <summary>
    /// Interaction logic for UCCtrHotelCreazioneSerie.xaml
    /// </summary>
    public partial class UCCtrHotelCreazioneSerie : UserControl
    {
        CtrHotelVVM model = null;

        public UCCtrHotelCreazioneSerie()
        {
            InitializeComponent();
        }

        public UCCtrHotelCreazioneSerie(CtrHotelVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // The list is set to null on each load, so the screen starts without the rows of an
            // earlier series.
            model.ListaCtrHotelTipologieSerie = null;
            this.txtDataInizio.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.Esci();
        }

        private void btnCrea_Click(object sender, RoutedEventArgs e)
        {
            model.CreazioneSerie();
            this.txtDataInizio.Focus();
        }    

        private void btnModifica_Click(object sender, RoutedEventArgs e)
        {
            model.PrendiStagioneSerie();           
        }

        private void btnDuplicaEccezione_Click(object sender, RoutedEventArgs e)
        {
            if (this.lvwTipologie.SelectedItem == null) return;
            Ctrhoteltipologie t = this.lvwTipologie.SelectedItem as Ctrhoteltipologie;
            // The Clone is inserted right after its source, with GiorniAnticipo, GiorniPosticipo
            // and NumeroEccezioni reset to 0. For example, a selected row at index 2 gets its
            // duplicate at index 3. With nothing selected, the method returns at once.
            Ctrhoteltipologie y = t.Clone() as Ctrhoteltipologie;
            y.GiorniAnticipo = 0;
            y.GiorniPosticipo = 0;
            y.NumeroEccezioni = 0;
            int i = model.ListaCtrHotelTipologieSerie.IndexOf(t);
            model.ListaCtrHotelTipologieSerie.Insert(i + 1, y);         
        }
    }
}
