/*
 * Creates the view model from a SituazioneMagazzinoProvider, builds the UCSituazioneMagazzino
 * control over that same model, records it as the first entry of the model's ListaUC stack and
 * places it in zenrelorGrid1.
 */
using SituazioneMagazzino.DataAccess;
using SituazioneMagazzino.VVModel;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;

namespace SituazioneMagazzino
{
    public partial class Page1 : Page
    {
        private SituazioneMagazzinoVVM model = null;
        public Page1()
        {
            this.InitializeComponent();
            SituazioneMagazzinoProvider moduloProvider = new SituazioneMagazzinoProvider();
            model = new SituazioneMagazzinoVVM(moduloProvider);

            // The model must already exist here, because the control's constructor uses it as its
            // DataContext.
            UCSituazioneMagazzino uCSituazioneMagazzino = new UCSituazioneMagazzino(model);
            // Controls pushed here form a stack on the model; the report control is bridator first
            // entry.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(uCSituazioneMagazzino);
            zenrelorGrid1.Children.Add(uCSituazioneMagazzino);
        }
    }
}
