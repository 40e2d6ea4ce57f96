/*
 * View model behind the codice fiscale form. It exposes the person's surname, name, sex, birth
 * place and date, and the code as notifying properties, plus the sex and municipality lookup lists
 * loaded once in the constructor. Controllo and Formazione pass the current property values to
 * GestioneAnagrafica.Varie.CodiceFiscale to check or build the code. RicercaAnagrafica fills the
 * properties from a record chosen in a search dialog. Because every setter raises PropertyChanged,
 * values set from code show up in the bound form; ListaUC is filled by the hosting page.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows;

using CodiceFiscale.DataAccess;
using CodiceFiscale.Model;

using GestioneAnagrafica;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;

using Libreria;
using Libreria.GestioneTabelle;

namespace CodiceFiscale.VVModel
{
    public class CodiceFiscaleVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Variabile da usare in ogni classe specializzata per la gestione dei tasti indietro
        /// </summary>
        public Stack<System.Windows.Controls.UserControl> ListaUC;

        #region Propietà Generali 
        private CodiceFiscaleProvider provider;
        #endregion

        #region private variabili
        // Riportare tutti le variabili member della classe
        private string cognome;
        private string nome;
        private string sesso;
        private ObservableCollection<Tabelle> listasesso;
        private string luogonascita;
        /// <summary>
        /// A non-nullable DateTime starts as DateTime.MinValue, so Formazione receives that date
        /// until the user or RicercaAnagrafica sets one.
        /// </summary>
        private DateTime datanascita;
        private ObservableCollection<Comuni> listacomuni;
        private string codicefiscale;
        #endregion

        #region Variabili Pubbliche
        // Collegare le variabili private a quelle  pubbliche
        public string Cognome
        {
            get { return cognome; }
            set
            {
                cognome = value;
                OnPropertyChanged("Cognome");
            }
        }
        public string Nome
        {
            get { return nome; }
            set
            {
                nome = value;
                OnPropertyChanged("Nome");
            }
        }
        public string Sesso
        {
            get { return sesso; }
            set
            {
                sesso = value;
                OnPropertyChanged("Sesso");
            }
        }
        public ObservableCollection<Tabelle> ListaSesso
        {
            get { return listasesso; }
            set
            {
                listasesso = value;
                OnPropertyChanged("ListaSesso");
            }
        }

        public string LuogoNascita
        {
            get { return luogonascita; }
            set
            {
                luogonascita = value;
                OnPropertyChanged("LuogoNascita");
            }
        }
        public DateTime DataNascita
        {
            get { return datanascita; }
            set
            {
                datanascita = value;
                OnPropertyChanged("DataNascita");
            }
        }
        public ObservableCollection<Comuni> ListaComuni
        {
            get { return listacomuni; }
            set
            {
                listacomuni = value;
                OnPropertyChanged("ListaComuni");
            }
        }
        public string CodiceFiscale
        {
            get { return codicefiscale; }
            set
            {
                codicefiscale = value;
                OnPropertyChanged("CodiceFiscale");
            }
        }
        #endregion

        // Gestione delle property changed per il WPF
        public event PropertyChangedEventHandler PropertyChanged;
        
        public CodiceFiscaleVVM(CodiceFiscaleProvider provider)
        {
            // Dati Generali 
            this.provider = provider;

            // Logiche delle tabelle particolari: sesso
            ListaSesso = GestoreTabelle.GetTabelle(11);

            // Read once here; if RicercaComuneProvider.ListaComuniNascita is later replaced,
            // ListaComuni keeps the earlier value.
            ListaComuni = RicercaComuneProvider.ListaComuniNascita;

        }

        protected void OnPropertyChanged(string propertyName)
        {
            // Null while nothing is subscribed, such as before the form binds, so the check avoids
            // a NullReferenceException.
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        internal void Controllo()
        {
            // Only a valid code gives feedback; when ControlloValidita returns false, nothing is
            // shown.
            if (GestioneAnagrafica.Varie.CodiceFiscale.ControlloValidita(CodiceFiscale))
                MessageBox.Show("Codice formalmente esatto");
        }

        internal void Formazione()
        {
            // Assigning through the property raises PropertyChanged, so the bound code field shows
            // the new value as it is copied to the clipboard.
            CodiceFiscale = GestioneAnagrafica.Varie.CodiceFiscale.Formazione(Cognome, Nome, Sesso, DataNascita, LuogoNascita);
            Clipboard.SetText(CodiceFiscale);
        }

        internal void RicercaAnagrafica()
        {
            WPFRicercaAnagrafica ricerca = new WPFRicercaAnagrafica();
            // Modal: returns only when the dialog closes, and null means no record was chosen, so
            // the form keeps its values.
            Anagrafica anag = ricerca.ShowDialog();
            if (anag == null) return;
            
            // A result with Id 0 is ignored; otherwise the full record is reloaded by Id, so only
            // the Id of the dialog's result is used.
            if(anag.Id != 0)
            {
                Anagrafica anagcompleta = GestioneAnagraficaProvider.GetAnagrafica(anag.Id);
                Cognome = anagcompleta.Cognome;
                Nome = anagcompleta.Nome;
                Sesso = anagcompleta.Sesso;
                // Without a stored birth date, the previous DataNascita is kept, mixing that date
                // with the new person's other fields.
                if (anagcompleta.DataNascita.HasValue)
                    DataNascita = anagcompleta.DataNascita.Value;
                LuogoNascita = anagcompleta.LuogoNascita;
                CodiceFiscale = anagcompleta.CodiceFiscale;
            }
        }


    }
}
