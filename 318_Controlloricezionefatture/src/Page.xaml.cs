/*
 * Hosts the page. It builds the provider and a single view model shared by both user controls,
 * then puts the filter control into the grid. The same control also goes at the bottom of the view
 * model's control stack, which InfoPage is given when the check view is opened and closed.
 */
using Controlli;
using Controlloricezionefatture.DataAccess;
using Controlloricezionefatture.Model;
using Controlloricezionefatture.VVModel;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Threading;

namespace Controlloricezionefatture
{
    public partial class Page1 : System.Windows.Controls.Page
    {
        ControlloricezionefattureVVM model = null;
        public Page1()
        {
            InitializeComponent();

            ControlloricezionefattureProvider _provider = new ControlloricezionefattureProvider();
            model = new ControlloricezionefattureVVM(_provider);

            UCControlloricezionefatture userControl = new UCControlloricezionefatture(model);
            // The stack must exist before the view model opens the check view. 20 is only an
            // initial capacity, not a limit.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(userControl);

            this.zenrelorGrid1.Children.Add(userControl);
        }
    }
}
