/*
 * Hosts the document list of a raccordo and, each time it loads, chooses which causale editor to
 * place in grdCausale. The shared AcquisizioneFrontOfficeVVM is both the DataContext and the
 * target of every action: double-clicking an entry hands the selected Raccordihoteldocumenti to
 * model.ModificaDocumento, and the new-document button calls model.NuovoDocumento.
 */
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows.Input;
using System.Windows.Xps;
using Controlli;
using LibreriaMagazzino;
using Microsoft.Win32;
using Libreria;
using AcquisizioneFrontOffice.Model;
using AcquisizioneFrontOffice.VVModel;


namespace AcquisizioneFrontOffice
{
    public partial class UCAcquisizioneFrontOfficeRaccordoDocumenti : UserControl
    {
        private AcquisizioneFrontOfficeVVM model = null;

        public UCAcquisizioneFrontOfficeRaccordoDocumenti(AcquisizioneFrontOfficeVVM model)
        {
            InitializeComponent();

            this.model = model;

            DataContext = model;

            // The model is registered last, after InitializeComponent and DataContext, so the
            // reference it gets points to a fully built control.
            model.UCAFORRD = this;
        }

        #region Eventi

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Loaded can fire again when the control re-enters the visual tree, so the grid is
            // emptied first and only one causale editor is ever present.
            grdCausale.Children.Clear();

            // This is reset to Visible on every load, so a Hidden value left by an earlier
            // export-to-accounting pass does not carry over.
            model.swTeamSystemContab = Visibility.Visible;

            // GetValueOrDefault treats null flags as false. For example, swStessoDB null with
            // swEsportaContabilita true ends in the branch that hides swTeamSystemContab and shows
            // the IdCausale editor.
            if (model.RaccordoCorrente.swStessoDB.GetValueOrDefault())
            {
                UCAcquisizioneFrontOfficeIdCausale uid = new UCAcquisizioneFrontOfficeIdCausale(model);
                grdCausale.Children.Add(uid);
            }
            else
            {
                if (model.RaccordoCorrente.swEsportaContabilita.GetValueOrDefault())
                {
                    model.swTeamSystemContab = Visibility.Hidden;
                    UCAcquisizioneFrontOfficeIdCausale uid = new UCAcquisizioneFrontOfficeIdCausale(model);
                    grdCausale.Children.Add(uid);
                }
                else
                {
                    UCAcquisizioneFrontOfficeCausale uc = new UCAcquisizioneFrontOfficeCausale(model);
                    grdCausale.Children.Add(uc);
                }
            }
        }

        private void lstDocumenti_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            Raccordihoteldocumenti r = new Raccordihoteldocumenti();

            // A null SelectedItem casts to null and is passed on as is; an item of another type
            // would throw InvalidCastException.
            r = (Raccordihoteldocumenti)lstDocumenti.SelectedItem;

            model.ModificaDocumento(r);
        }
        
        #endregion

        #region Pulsanti

        private void btnNuovoDocumento_Click(object sender, RoutedEventArgs e)
        {
            model.NuovoDocumento();
        }

        #endregion
    }
}
