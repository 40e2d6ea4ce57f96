/*
 * Lets the user browse, add, edit and delete the employee's family-allowance periods and their
 * monthly entries, working on the view model shared with the calling window. The constructor loads
 * the period list and locks editing. Adding, or double-clicking a period, makes it current and
 * editable. Saving runs validation first, and a failed check stops the save. Monthly entries are
 * edited in a separate dialog, after which the list is reloaded and the same period is selected
 * again by id.
 */
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Controlli;
using RapportiLavoro.VVModel;
using Libreria;
using RapportiLavoro.Model;
namespace RapportiLavoro
{
    public partial class WPFDatiAnf : Window
    {
        RapportiLavoroVVM model;
        public WPFDatiAnf(RapportiLavoroVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
            model.GetRapportiAnf();
            model.SwModificabileDatoAnf = false;

        }

        /// <summary>
        /// Starts a blank period already tied to the current employee and to the entity returned by
        /// GetEnteInps, then unlocks editing and focuses the fiscal-code box.
        /// </summary>
        private void Button_Click(object sender, RoutedEventArgs e)
        {
            model.RapportolavoroanfCorrente = new Rapportilavoroanf();
            model.RapportolavoroanfCorrente.IdAnagrafica = model.DipendenteCorrente.DatiAnagrafici.Id;
            model.RapportolavoroanfCorrente.IdAziendaEnte = model.GetEnteInps();
            model.SwModificabileDatoAnf = true;
            this.txtcodfisc.Focus();
        }
        
        /// <summary>
        /// Save: the current period is cleared and editing locked only if validation and the save
        /// succeeded.
        /// </summary>
        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            if (!AggiornaDatiAnf()) return;
            model.RapportolavoroanfCorrente = null;
            model.SwModificabileDatoAnf = false;
            
        }
        private void Button_Click_2(object sender, RoutedEventArgs e)
        {
            if (model.RapportolavoroanfCorrente == null) return;
            model.CancellaDatiAnf();
            model.RapportolavoroanfCorrente = null;
            model.SwModificabileDatoAnf = false;
        }
        /// <summary>
        /// Months are read as month*10000 + year, so 32015 is month 3 of year 2015. A month part
        /// outside 1..12 or a year part below 2014 is rejected. The values are then rebuilt as
        /// year*100 + month so they compare in time order: 112015 gives 201511, 22016 gives 201602,
        /// and the period is accepted.
        /// </summary>
        private bool AggiornaDatiAnf()
        {
            if(model.RapportolavoroanfCorrente == null)return false;
            if (model.RapportolavoroanfCorrente.MeseInizio / 10000 < 1 ||
                model.RapportolavoroanfCorrente.MeseInizio / 10000 > 12 ||
                model.RapportolavoroanfCorrente.MeseInizio % 10000<2014)
            { MessageBox.Show("Controllare mese inizio");return false; }
            if (model.RapportolavoroanfCorrente.MeseFine / 10000 < 1 ||
                model.RapportolavoroanfCorrente.MeseFine / 10000 > 12 ||
                model.RapportolavoroanfCorrente.MeseFine % 10000 < 2014)
            { MessageBox.Show("Controllare mese fine"); return false; }
            int da = (model.RapportolavoroanfCorrente.MeseInizio%10000 * 100) + model.RapportolavoroanfCorrente.MeseInizio /10000;
            int a = (model.RapportolavoroanfCorrente.MeseFine % 10000 * 100) + model.RapportolavoroanfCorrente.MeseFine /10000;
            if (a < da) { MessageBox.Show("Controllare il periodo"); return false; }
            // A null swAnfAlRichiedente counts as false, so only an explicit true demands a fiscal
            // code.
            if (string.IsNullOrEmpty(model.RapportolavoroanfCorrente.CodiceFiscaleRichiedente)
                && (bool)(model.RapportolavoroanfCorrente.swAnfAlRichiedente??false))
            { MessageBox.Show("Presenza di indicazione di assegno al richiedente e mancanza del codice fiscale!"); return false; }
            model.AggiornaDatiAnf();
            return true;
            
        }
        private void ListView_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            Controlli.ListView lv = sender as Controlli.ListView;
            if (lv.SelectedItem == null) return;
            model.RapportolavoroanfCorrente = lv.SelectedItem as Rapportilavoroanf;
            model.SwModificabileDatoAnf = true;
        }

        private void Button_Click_3(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        /// <summary>
        /// Saves and closes, then starts the recalculation after the window has gone.
        /// </summary>
        private void Button_Click_4(object sender, RoutedEventArgs e)
        {
            if (!AggiornaDatiAnf()) return;
            this.Close();
            model.GestioneRicalcoloAnf();
            model.SwModificabileDatoAnf = false;
        }

        private void ListView2_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            
            Cedolinianf a;a = listView2.SelectedItem as Cedolinianf;
            if (a == null) return;
            // An entry linked to a payslip is read-only.
            if (a.IdCedolini.HasValue)
            { MessageBox.Show("Impossibile cambiare i dati di un assegno già erogato", InfoGlobali.TitoloMessaggio); return; }
            WPFNuovoMeseANF dlg = new WPFNuovoMeseANF(a);
            // Deletions made inside the dialog are forwarded to the model through this handler
            // while the dialog is open.
            dlg.OnCancellaCedolinoAnf += Dialog_OnCancellaCedolinoAnf;
            
            a = dlg.ShowDialog();
            if (a != null) model.AggiornaCedoliniAnf(a);
            // Reloading replaces the list objects, so the period is selected again by bridator id
            // rather than kept by reference.
            int idrappanf = model.RapportolavoroanfCorrente.Id;
            model.GetRapportiAnf();
            model.RapportolavoroanfCorrente = model.Rapportilavoroanf.FirstOrDefault(x => x.Id == idrappanf);
        }

        
        private void Dialog_OnCancellaCedolinoAnf(int id)
        {
            model.CancellaCedolinoAnf(id);
        }

        private void AggiungiMese(object sender, RoutedEventArgs e)
        {
            if(model.RapportolavoroanfCorrente == null)return;
            // The dialog is limited to the current period's start and end months. Its result gets
            // the parent period id before it is saved.
            WPFNuovoMeseANF dlg = new WPFNuovoMeseANF(model.RapportolavoroanfCorrente.MeseInizio,model.RapportolavoroanfCorrente.MeseFine);
            dlg.WindowStartupLocation = WindowStartupLocation.CenterOwner;
            Cedolinianf a = dlg.ShowDialog();
            if (a != null) 
            {
                a.IdRapportilavoroanf = model.RapportolavoroanfCorrente.Id;
                model.AggiornaCedoliniAnf(a);
                int idrappanf = model.RapportolavoroanfCorrente.Id;
                model.GetRapportiAnf();
                model.RapportolavoroanfCorrente = model.Rapportilavoroanf.FirstOrDefault(x => x.Id == idrappanf);
            }
        }
    }
}
