/*
 * Builds the page's single view-model over a new data provider, has it fill the StackBottoni
 * panel, and starts its ListaUC navigation stack with the main user control, which is both pushed
 * there and shown in zenrelorGrid1.
 */
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using DichiarazioniAnnuali.VVModel;
using DichiarazioniAnnuali.DataAccess;
using Libreria;

namespace DichiarazioniAnnuali
{
    public partial class Page1 : Page
    {
        DichiarazioniAnnualiVVM model = null;
        public Page1()
        {
            InitializeComponent();
            DichiarazioniAnnualiProvider _SqlProvider = new DichiarazioniAnnualiProvider();
            this.model = new DichiarazioniAnnualiVVM(_SqlProvider);
            model.Pannello = StackBottoni;
            model.CreaPannello();
            model.ListaUC = new Stack<UserControl>(20);
            UCDichiarazioniAnnuali p1 = new UCDichiarazioniAnnuali(this.model);
            model.ListaUC.Push(p1);
            zenrelorGrid1.Children.Add(p1);
        }
    }
}
