/*
 * Manages the IBAN accounts of the current fund through the shared model. A double-click edits the
 * selected account's IBAN in an InputBox. button2 adds a new account and button1 deletes the
 * current one, and both the edit and the add are passed to AggiornaContoCorrente.
 */
using System.Windows;

using CasseEdili.Model;
using CasseEdili.VVModel;
using CasseEdili.DataAccess;
using Controlli;

namespace CasseEdili
{
    public partial class UCCassediliContiCorrenti : System.Windows.Controls.UserControl
    {
        CasseediliVVM model = null;

        public UCCassediliContiCorrenti()
        {
            InitializeComponent();
        }

        public UCCassediliContiCorrenti(CasseediliVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void listView1_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            // The cast gives null when nothing is selected, and the handler then does nothing.
            model.ContoCorrenteCorrente = listView1.SelectedItem as Casseediliconticorrenti;

            if (model.ContoCorrenteCorrente != null)
            {
                var finestra = new InputBox("Inserire l'Iban", 27);
                // The dialog opens prefilled with the existing IBAN.
                finestra.Valore = model.ContoCorrenteCorrente.Iban;
                finestra.ShowDialog();

                // A null or empty entry leaves the account untouched, because the IBAN is only
                // overwritten after this check.
                if (finestra.Valore == null || string.IsNullOrEmpty(finestra.Valore.ToString())) return;

                model.ContoCorrenteCorrente.Iban = finestra.Valore.ToString();
                model.AggiornaContoCorrente();
            }
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Loading calls CaricaCasseediliContributi, not an account-specific loader.
            model.CaricaCasseediliContributi();
            model.StackPanelBoolProperty = false;
        }


        private void button2_Click(object sender, RoutedEventArgs e)
        {
            var finestra = new InputBox("Inserire l'Iban", 27);
            finestra.ShowDialog();

            if (finestra.Valore == null || string.IsNullOrEmpty(finestra.Valore.ToString())) return;
            // The new account is linked to the fund by CassaedileCorrente.Id, so a current fund
            // must be set. It then goes through the same AggiornaContoCorrente call as an edited
            // one.
            model.ContoCorrenteCorrente =  new Casseediliconticorrenti()
                {
                    IdCassaEdile = model.CassaedileCorrente.Id,
                    Iban = finestra.Valore.ToString(),
                };
            model.AggiornaContoCorrente();
        }

        private void button1_Click(object sender, RoutedEventArgs e)
        {
            // The current account is set by a double-click or by button2. Without one, nothing is
            // deleted.
            if (model.ContoCorrenteCorrente == null) return;
            model.CancellaContoCorrente();
        }
    }
}
