/*
 * WPF code-behind for the additional information edit form. On load it uses the Id of the current
 * UniemensInfoAggCorrente record to decide whether the event code stays editable and where focus
 * goes.
 */
using Controlli;
using Microsoft.EntityFrameworkCore;
using Uniemens.VVModel;

namespace Uniemens
{
    /// <summary>
    /// Interaction logic for UCUniemensInfoAggCausaliContrib.xaml
    /// </summary>
    public partial class UCUniemensInfoAggCausaliContrib : System.Windows.Controls.UserControl
    {
        UniemensVVM? model = null;

        public UCUniemensInfoAggCausaliContrib()
        {
            this.InitializeComponent();
            
        }

        public UCUniemensInfoAggCausaliContrib(UniemensVVM model) : this()
        {
            this.model = model;
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, System.Windows.RoutedEventArgs e)
        {
            this.cmbCodiceEvento.Focus();
            // An Id of 0 means a record that is not saved yet, so the event code stays editable
            // and keeps focus. Any other Id locks the code and moves focus to the year-month
            // field.
            if (model.UniemensInfoAggCorrente.Id != 0)
            {
                this.cmbCodiceEvento.IsEnabled = false;
                this.txtAnnoMese.Focus();
            }
        }
    }
}
