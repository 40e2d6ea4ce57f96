/*
 * Extends the article model into a service with department lists, translations, a selection flag
 * and a per-department price. Its constructor assigns defaults through the inherited setters, so
 * each raises a notification.
 */
using System;
using System.ComponentModel;
using System.Collections.ObjectModel;

namespace Servizi.Model
{
    /// <summary>
    /// Inherits Error and the indexer from Articoli, so validation is the same four-field check.
    /// </summary>
    public class Servizi : Articoli, IDataErrorInfo
    {

        ObservableCollection<Servizireparti> servizireparti;

        /// <summary>
        /// Not set by the constructor, so it stays null until assigned.
        /// </summary>
        public ObservableCollection<Servizireparti> ServiziReparti
        {
            get { return servizireparti; }
            set
            {
                servizireparti = value;
                OnPropertyChanged("ServiziReparti");
            }
        }

        ObservableCollection<Traduzioni> listatraduzioni;
        public ObservableCollection<Traduzioni> ListaTraduzioni
        {
            get { return listatraduzioni; }
            set
            {
                listatraduzioni = value;
                OnPropertyChanged("ListaTraduzioni");
            }
        }

        bool selezionato;

        public bool Selezionato
        {
            get { return selezionato; }
            set
            {
                selezionato = value;
                OnPropertyChanged("Selezionato");
            }
        }

        decimal prezzoreparto;

        public decimal Prezzoreparto
        {
            get { return prezzoreparto; }
            set
            {
                prezzoreparto = value;
                OnPropertyChanged("Prezzoreparto");
            }
        }



        /// <summary>
        /// After these defaults CodiceIva and TipoArticolo pass the required check but Codice and
        /// Descrizione do not, so IsValid goes false after any indexer call until both are filled.
        /// </summary>
        public Servizi()
        {
            int x = 1;
            htlTipoServizio = "S";
            CodiceIva = "10";
            DataFineUtilizzo = null;
            ComposizioneColli = 1;
            CoefficienteColli = 1;
            TipoCarico = "P";
            TipoScarico = "P";
            swPrezziIvati = false;
            swScadenze = false;
            swMatricole = false;
            GestioneMatricole = null;
            swLotti = false;
            TipoArticolo = "M";
            PezziPerConfezione = Convert.ToDecimal(x);
            CoefficienteVendita = Convert.ToDecimal(x);
            UtfswIGP = false;
            ListaTraduzioni = new ObservableCollection<Traduzioni>();
        }
    }
}
