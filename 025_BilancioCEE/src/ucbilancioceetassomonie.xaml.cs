/*
 * User control that shows a taxonomy tree held in BilancioCEEVVM. It registers itself on the
 * view-model, and each button calls one view-model method. Leaving the year field or changing the
 * combo selection reloads the taxonomy and redraws the tree when the list has entries. The import
 * and new buttons appear only for licence "9999" or in debug mode.
 */
using BilancioCEE.Model;
using BilancioCEE.VVModel;
using Controlli;
using Libreria;
using System;
using System.Linq;
using System.Windows.Controls;
using System.Windows.Input;

namespace BilancioCEE
{
    public partial class UCBilancioCEETassomonie : UserControl
    {
        private BilancioCEEVVM model = null;
        public UCBilancioCEETassomonie()
        {
        }

        public UCBilancioCEETassomonie(BilancioCEEVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // The view-model keeps this reference so its methods can reach this control.
            model.UCBLTS = this;
        }

        private void UserControl_Loaded(object sender, System.Windows.RoutedEventArgs e)
        {
            // The buttons are Hidden rather than Collapsed, so they keep their layout space when
            // not shown.
            if (InfoGlobali.LicenzaUso == "9999" || InfoGlobali.ModalitaDebug)
            {
                btnImporta.Visibility = System.Windows.Visibility.Visible;
                btnNuova.Visibility = System.Windows.Visibility.Visible;
            }
            else
            {
                btnImporta.Visibility = System.Windows.Visibility.Hidden;
                btnNuova.Visibility = System.Windows.Visibility.Hidden;
            }
        }

        private void btnEsci_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            model.EsciPage();
        }

        private void btnImporta_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            model.ImportaTassonomia();
        }

        private void btnNuova_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            model.NuovaTassonomia();
        }

        private void btnRaccordi_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            model.NuovoRaccordo();
        }

        private void txtEsercizio_PreviewLostKeyboardFocus(object sender, System.Windows.Input.KeyboardFocusChangedEventArgs e)
        {
            // Leaving the field with Shift held, as with Shift+Tab, skips the reload.
            if(Keyboard.Modifiers==ModifierKeys.Shift) return;
            VediTassonomia();
        }
        private void ComboBox_SelectionChanged(object sender, System.Windows.Controls.SelectionChangedEventArgs e)
        {
            VediTassonomia();
        }
        private void VediTassonomia()
        {
            model.CaricaTassonomia(true);
            // An empty list leaves the tree as it was last drawn, because CaricaTreeView is not
            // called.
            if (model.ListaTassonomia.Count() != 0)
                model.CaricaTreeView(treeTassonomia);
        }
    }
}
