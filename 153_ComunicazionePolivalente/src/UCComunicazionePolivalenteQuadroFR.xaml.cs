/*
 * Code-behind for the FR quadro view. The constructor loads the XAML, binds the view to the given
 * ComunicazionePolivalenteVVM and registers the view on that view model's UCCPFR property. Each
 * handler then forwards a user action to that same view model. Double-clicking a row opens it
 * through ModificaFR, leaving the clifor combo calls LetturaClifor, and the exit button calls
 * EsciPageQuadri.
 */
#region using
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Model = ComunicazionePolivalente.Model;
using VVM = ComunicazionePolivalente.VVModel;
using Microsoft.Win32;

#endregion

namespace ComunicazionePolivalente
{
    /// <summary>
    /// Logica di interazione per UCComunicazionePolivalenteQuadroFR.xaml
    /// </summary>
    public partial class UCComunicazionePolivalenteQuadroFR : UserControl
    {
        #region Dichiarazioni
        private VVM.ComunicazionePolivalenteVVM model = null;
        #endregion

        #region Costruttori
        public UCComunicazionePolivalenteQuadroFR()
        {

        }

        public UCComunicazionePolivalenteQuadroFR(VVM.ComunicazionePolivalenteVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // Registering here, after DataContext is set, gives the view model a back reference to
            // this view.
            model.UCCPFR = this;
        }

        #endregion

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {

        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageQuadri();

        }

        private void lstSpesometroFR_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            Model.Spesometrofr tmp = new Model.Spesometrofr();
            // The explicit cast throws if the selected item is not a Spesometrofr. With no
            // selection it yields null, and the handler returns without calling ModificaFR.
            tmp = (ComunicazionePolivalente.Model.Spesometrofr)lstSpesometroFR.SelectedItem;
            if (tmp == null)
                return;
            model.ModificaFR(tmp.Id);
        }

        private void cmbClifor_LostFocus(object sender, RoutedEventArgs e)
        {
            // Reads the clifor id from the current FR record and passes it together with the
            // quadro code "FR".
            model.LetturaClifor(model.SpesometroFRCorrente.IdClifor, "FR");
        }
    }
}
