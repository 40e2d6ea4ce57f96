/*
 * Code-behind for the print view. It binds to the given view model, registers itself on that view
 * model's UCCPST property and forwards actions to it. The print button calls StampaComunicazione,
 * and the exit button calls EsciPageStampa rather than EsciPageQuadri. Changing the combo
 * selection sets swSostituzione and the two protocol fields according to TipoTelematico.
 */
#region using
using System.Windows;
using System.Windows.Controls;
using Model = ComunicazionePolivalente.Model;
using VVM = ComunicazionePolivalente.VVModel;
using Microsoft.Win32;

using System;
#endregion

namespace ComunicazionePolivalente
{
    /// <summary>
    /// Logica di interazione per UCComunicazionePolivalenteStampa.xaml
    /// </summary>
    public partial class UCComunicazionePolivalenteStampa : UserControl
    {
        #region Dichiarazioni
        private VVM.ComunicazionePolivalenteVVM model = null;
        #endregion

        #region Costruttori
        public UCComunicazionePolivalenteStampa()
        {

        }

        public UCComunicazionePolivalenteStampa(VVM.ComunicazionePolivalenteVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            model.UCCPST = this;
        }

        #endregion

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {

        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageStampa();

        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.StampaComunicazione();
        }

        private void ComboBox_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // For example, with TipoTelematico "O", swSostituzione becomes false and both
            // ProtocolloComunicazione and ProtocolloDocumento are emptied. With any other value,
            // null included, swSostituzione becomes true and both protocols keep their values.
            if (model.TipoTelematico == "O")
            {
                model.swSostituzione = false;
                model.ProtocolloComunicazione = String.Empty;
                model.ProtocolloDocumento = String.Empty;
            }
            else
            {
                model.swSostituzione = true;
            }
        }
    }
}
