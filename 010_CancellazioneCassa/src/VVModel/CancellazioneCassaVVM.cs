/*
 * Holds the date chosen for cash deletion and sends the work to the provider. The constructor asks
 * the provider for the working date and sets Data to the day before it. CancellaCassa accepts only
 * dates strictly before the working date. After a confirmation, it runs the provider's deletion on
 * a BackgroundWorker and passes the view model itself, so the provider can read Data and write
 * LabelDati.
 */
using CancellazioneCassa.DataAccess;
using Libreria;
using Libreria.Model;
using System;
using System.ComponentModel;
using System.Windows;

namespace CancellazioneCassa.VVModel
{
    public class CancellazioneCassaVVM : ZENRELORModel
    {
        private DateTime data;
        private CancellazioneCassaProvider provider;
        private string labeldati;
        private DateTime datalavoro;
        public DateTime Data
        {
            get { return data; }
            set
            {
                data = value;
                OnPropertyChanged("Data");
            }
        }
        public string LabelDati
        {
            get { return labeldati; }
            set 
            { 
                labeldati = value;
                OnPropertyChanged("LabelDati");
            }
        }
        public CancellazioneCassaVVM(CancellazioneCassaProvider provider)
        {
            this.provider = provider;
            // GetDataLavoro throws if its table is empty, so construction fails in that case.
            // Example: a working date of 15/03 gives a default Data of 14/03.
            datalavoro = provider.GetDataLavoro();
            Data = datalavoro.AddDays(-1);
        }

        public void Chiudi()
        {
            InfoGlobali.ChiudiPagina("CancellazioneCassa");
        }

        public void CancellaCassa()
        {
            // Example: with a working date of 15/03, a Data of 15/03 or later is rejected and
            // 14/03 is allowed.
            if (Data >= datalavoro)
            {
                MessageBox.Show("Impossibile cancellare la cassa per date superiori o uguali a quella di lavoro");
                return;
            }
            else
            {
                var risposta = MessageBox.Show("Attenzione! La seguente operazione è irreversibile. Confermi la cancellazione della cassa?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
                if (risposta == MessageBoxResult.No)
                    return;
                BackgroundWorker bg = new BackgroundWorker();
                bg.RunWorkerCompleted += bg_RunWorkerCompleted;
                bg.DoWork += cancella;
                // The provider may show its own dialogs and return early. The completed handler
                // below still shows its message once the work ends.
                bg.RunWorkerAsync();
            } 
        }

        private void bg_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
            MessageBox.Show("Cancellazione cassa completata");
        }

        private void cancella(object sender, DoWorkEventArgs e)
        {
            provider.CancellaCassa(this);
        }
    }
}
