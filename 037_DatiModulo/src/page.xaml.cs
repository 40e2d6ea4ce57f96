/*
 * Page that hosts the module settings. It builds one provider and one view model, picks the view
 * for the current user module, and places it in the grid. Every view gets the same model, and the
 * model's stack records the view shown.
 */
using DatiModulo.DataAccess;
using DatiModulo.VVModel;
using LibreriaHotel;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;

namespace DatiModulo
{
    /// <summary>
    /// Logica di interazione per page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        private DatiModuloVVM model = null;
        public Page1()
        {
            InitializeComponent();

            DatiModuloProvider agenti = new DatiModuloProvider();
            model = new DatiModuloVVM(agenti);
            UserControl uc = null;
            // For example, module 3 or 13 gives the warehouse view and 6 or 7 the hotel view. Any
            // value not listed, such as 1, falls to UCDatiModulo.
            switch (Libreria.InfoGlobali.ModuloUtente)
            {
                case 2:
                    uc = new UCDatiModuloContabilita(model);
                    break;
                case 3:
                case 13:
                    uc = new UCDatiModuloMagazzino(model);
                    break;
                case 4:
                    uc = new UCDatiModuloDGPaghe(model);
                    break;
                case 5:
                    uc = new UCDatiModuloDGPresenze(model);
                    break;
                case 6:
                case 7:
                    uc = new UCDatiModuloObviTix(model);
                    break;
                case 12:
                    uc = new UCDatiModuloDGEventi(model);
                    break;
                default:
                    uc = new UCDatiModulo(model);
                    break;
            }
            // The stack is set up before the view is shown. Views that exit through
            // InfoPage.EsciPage read model.ListaUC.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(uc);
            zenrelorGrid1.Children.Add(uc);
        }
    }
}
