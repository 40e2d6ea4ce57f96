/*
 * Recipients view for communications, bound through DataContext to the AgendaVVM it receives;
 * built without one, it has no model and no bindings.
 */
using Agenda.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace Agenda
{
    public partial class UCComunicazioniDestinatari : UserControl
    {
        AgendaVVM model = null;

        public UCComunicazioniDestinatari()
        {
            InitializeComponent();
        }

        public UCComunicazioniDestinatari(AgendaVVM model)
        {
            InitializeComponent();

            this.model = model;

            this.DataContext = this.model;
        }
    }    
}
