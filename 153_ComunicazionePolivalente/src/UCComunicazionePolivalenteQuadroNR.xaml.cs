/*
 * Code-behind for the NR quadro view. The constructor loads the XAML, binds the view to the given
 * ComunicazionePolivalenteVVM and registers the view on that view model's UCCPNR property. Each
 * handler then forwards a user action to that same view model. Double-clicking a row opens it
 * through ModificaNR, leaving the clifor combo calls LetturaClifor, and the exit button calls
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
    /// Logica di interazione per UCComunicazionePolivalenteQuadroNR.xaml
    /// </summary>
    public partial class UCComunicazionePolivalenteQuadroNR : UserControl
    {
        #region Dichiarazioni
        private VVM.ComunicazionePolivalenteVVM model = null;
        #endregion

        #region Costruttori
        public UCComunicazionePolivalenteQuadroNR()
        {

        }

        public UCComunicazionePolivalenteQuadroNR(VVM.ComunicazionePolivalenteVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // Registering here, after DataContext is set, gives the view model a back reference to
            // this view.
            model.UCCPNR = this;
        }

        #endregion

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {

        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageQuadri();

        }

        private void lstSpesometroNR_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            Model.Spesometronr tmp = new Model.Spesometronr();
            // The explicit cast throws if the selected item is not a Spesometronr. With no
            // selection it yields null, and the handler returns without calling ModificaNR.
            tmp = (ComunicazionePolivalente.Model.Spesometronr)lstSpesometroNR.SelectedItem;
            if (tmp == null)
                return;
            model.ModificaNR(tmp.Id);
        }
        private void cmbClifor_LostFocus(object sender, RoutedEventArgs e)
        {
            // Reads the clifor id from the current NR record and passes it together with the
            // quadro code "NR".
            model.LetturaClifor(model.SpesometroNRCorrente.IdClifor, "NR");

        }
    }
}
