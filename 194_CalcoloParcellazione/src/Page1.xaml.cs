/*
 * Wires the page: one data provider feeds one view model, and the first user control shares that
 * model. The control becomes the bottom of the model's control stack and is shown in the grid.
 */
using CalcoloParcellazione.DataAccess;
using CalcoloParcellazione.VVModel;
using System.Collections;
using System.Collections.Generic;
using System.Windows.Controls;

namespace CalcoloParcellazione
{
    public partial class Page1 : Page
    {
        CalcoloParcellazioneVVM model = null;

        public Page1()
        {
            this.InitializeComponent();

            CalcoloParcellazioneProvider prov = new CalcoloParcellazioneProvider();
            model = new CalcoloParcellazioneVVM(prov);

            UCCalcoloParcellazione ucCalcoloParcellazione = new UCCalcoloParcellazione(model);

            // 20 is only the initial capacity; the stack grows past it.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(ucCalcoloParcellazione);

            zenrelorGrid1.Children.Add(ucCalcoloParcellazione);
        }
    }
}
