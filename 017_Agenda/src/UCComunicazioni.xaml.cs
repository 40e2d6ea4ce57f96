/*
 * User control for communications whose view binds entirely to the AgendaVVM given to its
 * constructor; the parameterless constructor leaves the model null and sets no DataContext.
 */
using Agenda.Model;
using Agenda.VVModel;
using Libreria;
using System.Windows;
using System.Windows.Controls;

namespace Agenda
{
    public partial class UCComunicazioni : UserControl
    {
        AgendaVVM model = null;

        public UCComunicazioni()
        {
            InitializeComponent();
        }

        public UCComunicazioni(AgendaVVM model)
        {
            InitializeComponent();

            this.model = model;

            // Every binding in the control's XAML resolves against this model.
            this.DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
        }

        private void CambiaSelezioneDestinatario(object sender, RoutedEventArgs e)
        {
        }
    }    
}
