using Libreria;
using System.Collections.Generic;
using System.Windows.Controls;
using System.Windows;
using Controlli;
using DatiProcedura.DataAccess;

namespace DatiProcedura
{
    public partial class Page1 : Page
    {
        /// <summary>
        /// Created in the constructor and handed to the user control, which uses it as bridator data
        /// context and calls Aggiorna on it.
        /// </summary>
        VVModel.DatiProceduraVVM model = null;

        public Page1()
        {
            InitializeComponent();

            DataAccess.DatiProceduraProvider provider = new DataAccess.DatiProceduraProvider();
            model = new VVModel.DatiProceduraVVM(provider);

            UCDatiProcedura uc = new UCDatiProcedura(model);
            // Capacity 20 only presizes the stack; it still grows if more controls are pushed.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(uc);

            zenrelorGrid1.Children.Add(uc);

            // A missing license or "0" closes the page after the control is already built, so the
            // provider and model have run their queries by then.
            if (string.IsNullOrEmpty(InfoGlobali.LicenzaUso) || InfoGlobali.LicenzaUso == "0")
            {
                MessageBox.Show("Manca licenza d'uso!");
                InfoGlobali.ChiudiPagina("DatiProcedura");
            }
        }
    }
}
