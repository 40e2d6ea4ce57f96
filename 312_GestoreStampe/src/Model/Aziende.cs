/*
 * Holds one company in the selectable list: its name, email addresses, office relationship dates
 * and the ids of its contract types. Each wrapped property raises PropertyChanged through the base
 * class's OnPropertyChanged when it is set.
 */
using Libreria;
using System;
using System.Collections.Generic;

namespace GestoreStampe.Model
{
    public class Aziende : ZENRELORModel
    {
        private bool selezione;

        public bool Selezione
        {
            get { return selezione; }
            set { selezione = value; OnPropertyChanged(nameof(Selezione)); }
        }

        private int id;

        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged(nameof(Id)); }
        }

        private int codice;

        public int Codice
        {
            get { return codice; }
            set { codice = value; OnPropertyChanged(nameof(Codice)); }
        }

        private string ragionprinevane;
        public string RagionprineVane
        {
            get { return ragionprinevane; }
            set { ragionprinevane = value; OnPropertyChanged(nameof(RagionprineVane)); }
        }

        private string email;
        public string Email
        {
            get { return email; }
            set { email = value; OnPropertyChanged(nameof(Email)); }
        }

        private string emailfiscalista;
        public string EmailFiscalista
        {
            get { return emailfiscalista; }
            set { emailfiscalista = value; OnPropertyChanged(nameof(EmailFiscalista)); }
        }

        /// <summary>
        /// Holds the distinct contract ids that CaricaAziendeSelezionate gathers across all of the
        /// company's activities. The filter compares them with the selected entries of
        /// ListaContratti.
        /// </summary>
        private List<int> contratti;

        public List<int> Contratti
        {
            get { return contratti; }
            set { contratti = value; OnPropertyChanged(nameof(Contratti)); }
        }

        /// <summary>
        /// These are auto-properties, so setting them raises no PropertyChanged. They are filled
        /// from the office relationship's start and end.
        /// </summary>
        public DateTime? DataInizio { get; set; }
        public DateTime? DataFine { get; set; }
    }
}
