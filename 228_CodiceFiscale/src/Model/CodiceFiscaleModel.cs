/*
 * Data classes for a client record and its modules, both derived from ZENRELORModel. Most setters
 * store the value and then call OnPropertyChanged with the property name, so bound views refresh.
 * The auto-properties (IdCliente, Seriale, ListaModuli, Id, Descrizione) and Selezionato raise no
 * notification. Cliente reaches its modules through ListaModuli, which is not created here and
 * stays null until assigned.
 */
using Libreria;
using System;
using System.Collections.Generic;


namespace CodiceFiscale.Model
{
    public class Cliente : ZENRELORModel 
    {
        public byte IdCliente { get; set; }

        private string ragionprinevane;
        /// <summary>
        /// LunghezzaMax and CifreIntere are only declared on these properties; nothing in this
        /// class reads them.
        /// </summary>
        [LunghezzaMax(50)]
        public string RagionprineVane
        {
            get { return ragionprinevane; }
            set
            {
                ragionprinevane = value;
                // The string must match the property name exactly, or bindings listening for that
                // name will not refresh.
                OnPropertyChanged("RagionprineVane");
            }
        }

        private int licenzauso;
        [CifreIntere(5)]
        public int LicenzaUso
        {
            get { return licenzauso; }
            set
            {
                licenzauso = value;
                OnPropertyChanged("LicenzaUso");
            }
        }

        private byte nrpostazioni;
        [CifreIntere(3)]
        public byte NrPostazioni
        {
            get { return nrpostazioni; }
            set
            {
                nrpostazioni = value;
                OnPropertyChanged("NrPostazioni");
            }
        }

        private string attivazione;
        [LunghezzaMax(20)]
        public string Attivazione
        {
            get { return attivazione; }
            set
            {
                attivazione = value;
                OnPropertyChanged("Attivazione");
            }
        }

        public string Seriale { get; set; }

        public List<Moduli> ListaModuli { get; set; }

    }

    /// <summary>
    /// Declares ICloneable; the Clone member is expected from ZENRELORModel.
    /// </summary>
    public class Moduli : ZENRELORModel, ICloneable
    {
        public byte Id { get; set; }
        public string Descrizione { get; set; }

        /// <summary>
        /// Nullable so a module can have no expiry date; assigning null still raises the change
        /// notification.
        /// </summary>
        private DateTime? datascadenza;
        public DateTime? DataScadenza
        {
            get { return datascadenza; }
            set { datascadenza = value; OnPropertyChanged("DataScadenza"); }
        }

        private bool selezionato;
        public bool Selezionato
        {
            get { return selezionato; }
            set { selezionato = value; }
        }
    }
}
