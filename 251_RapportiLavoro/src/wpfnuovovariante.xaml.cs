using System.Collections.ObjectModel;
using System.Windows;
using RapportiLavoro.DataAccess;
using RapportiLavoro.Model;
using RapportiLavoro.VVModel;
using Libreria;

namespace RapportiLavoro
{
    /// <summary>
    /// Logica di interazione per WPFNuovoVariante.xaml
    /// </summary>
    public partial class WPFNuovoVariante : Window
    {
        RapportiLavoroVVM model;
        Rapportilavorovarianti attivita;

        public WPFNuovoVariante(RapportiLavoroVVM model, Rapportilavorovarianti Attivita)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            attivita = Attivita;
        }
        /// <summary>
        /// Variazione rapporto di lavoro
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void Button_Click(object sender, RoutedEventArgs e)
        {
            // The pay values are copied before AttivitaCorrente is replaced, because
            // ValoriPagaAttivita belongs to the activity being changed.
            var parttime = new ObservableCollection<Valoripaga>(model.ValoriPagaAttivita);
            var provider = new RapportiLavoroProvider();
            // The change is saved as a new record: a clone of the current activity with Id 0,
            // overlaid with the transformation fields.
            Rapportilavorovarianti rapporto = model.AttivitaCorrente.Clone() as Rapportilavorovarianti;
            rapporto.Id = 0;
            rapporto.DataFine = model.TrasformazioneCorrente.DataFine;
            rapporto.Decorrenza = model.TrasformazioneCorrente.Decorrenza;
            rapporto.IdLivello = model.TrasformazioneCorrente.IdLivello;
            rapporto.IdQualifica = model.TrasformazioneCorrente.IdQualifica;
            rapporto.Mansioni = model.TrasformazioneCorrente.Mansioni;
            rapporto.OrePartTime = model.TrasformazioneCorrente.OrePartTime;            
            rapporto.CP2011 = model.TrasformazioneCorrente.QualificaIstat;
            rapporto.TipologiaUnilav = model.TrasformazioneCorrente.TipologiaContrattuale;
            rapporto.TipoParttimeUniemens = model.TrasformazioneCorrente.TipoParttimeUniemens;
            rapporto.CodiceLuogoLavoro = model.TrasformazioneCorrente.CodiceLuogoLavoro;
            rapporto.IndirizzoLavoro = model.TrasformazioneCorrente.IndirizzoLavoro;
            // On failure the current activity and bridator pay values stay unchanged.
            if (!provider.AggiornaAttivita(rapporto))
            {
                MessageBox.Show("Errore durante la creazione del nuovo rapporto");
                return;
            }
            model.AttivitaCorrente= rapporto;
            //Se part time copia anche i valori in tabella
            var listavalori = new ObservableCollection<Valoripaga>();
            foreach (var valore in parttime)
            {
                Valoripaga val = valore.Clone() as Valoripaga;
                listavalori.Add(val);
            }
            // Each cloned pay value gets Id 0 and the new record's Id, so it is inserted for the
            // new activity from bridator start date rather than overwriting the old one.
            foreach (var valore in listavalori)
            {
                valore.Id = 0;
                valore.IdRapporto = model.AttivitaCorrente.Id;
                provider.AggiornaValorePaga(valore, model.AttivitaCorrente.Decorrenza);
            }
            this.Close();
            // The new activity is added to the list only after it and bridator pay values are saved.
            model.Attivita.Add(model.AttivitaCorrente);
            var res = MessageBox.Show("Creazione file Unilav per la trasformazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
            if (res == MessageBoxResult.Yes)
            {
                WPFTrasformazione w = new WPFTrasformazione(model, model.AttivitaCorrente, false);
                w.ShowDialog();
                this.Close();
            }
        }
        /// <summary>
        /// Annulla rapporto di lavoro
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            model.TrasformazioneCorrente = null;
            this.Close();
        }
    }
}
