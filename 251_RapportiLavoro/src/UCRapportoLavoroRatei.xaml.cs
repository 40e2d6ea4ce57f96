/*
 * Accruals panel: selecting a row copies it into RateoCorrente, the button focuses cmbtiporateo,
 * and a right click on a button calls CreaRateoBonus150. AbilitaImportoNumeroRate decides which of
 * the amount and count fields is editable. It runs on focus leaving either field, on a row
 * selection and on the button.
 */
using Controlli;
using RapportiLavoro.Model;
using RapportiLavoro.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace RapportiLavoro
{
    /// <summary>
    /// Logica di interazione per UCRapportoLavoroRatei.xaml
    /// </summary>
    public partial class UCRapportoLavoroRatei : UserControl
    {
        System.Windows.Controls.Control tofocus;
  
        public RapportiLavoroVVM model { get; set; }
        public UCRapportoLavoroRatei()
        {
            InitializeComponent();
            // PreviewLostKeyboardFocus fires before focus actually moves, so the rule is applied
            // as the user leaves either field.
            txtimportorate.PreviewLostKeyboardFocus += CtrImportoNumero;
            txtnumerorate.PreviewLostKeyboardFocus += CtrImportoNumero;
        }
        private void Button_Click(object sender, RoutedEventArgs e)
        {
            cmbtiporateo.Focus(); 
            AbilitaImportoNumeroRate();
        }

        private void lstrapportiprecedenti_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            if (lstratei.SelectedItem == null) return;
            // The row is handed over as a Clone, AbilitaNuovo is raised, and the field rule is
            // applied again for the newly selected accrual.
            model.RateoCorrente = ((Rapportilavororatei)lstratei.SelectedItem).Clone() as Rapportilavororatei;
            model.AbilitaNuovo = true;
            AbilitaImportoNumeroRate();
        }

        void CtrImportoNumero(object sender, KeyboardFocusChangedEventArgs e)
        {
            AbilitaImportoNumeroRate();
        }

       /// <summary>
       /// If txtnumerorate.Text is null both fields are enabled; otherwise a non-null
       /// txtimportorate.Text keeps the amount editable and disables the count, and a null one does
       /// the reverse. Only null is tested, so an empty string counts as a value.
       /// </summary>
       private void AbilitaImportoNumeroRate()
        {
            if (txtnumerorate.Text == null && txtnumerorate.Text == null)
            {
                txtnumerorate.IsEnabled = true;
                txtimportorate.IsEnabled = true;
            }
            else
            {
                if (txtimportorate.Text != null)
                {
                    txtimportorate.IsEnabled = true;
                    txtnumerorate.IsEnabled = false;
                }
                else
                {
                    txtimportorate.IsEnabled = false;
                    txtnumerorate.IsEnabled = true;
                }
            }
        }

        private void Button_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
           model.CreaRateoBonus150();   
        }
    }
}
