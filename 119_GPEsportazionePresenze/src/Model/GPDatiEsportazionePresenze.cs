/*
 * Holds the attendance rows that the export reads: one GPDatiEsportazionePresenze per employee and
 * day, with the worked hours, an anomaly flag and a list of GPDatiEsportazionePresenzeDettaglio
 * entries, each an attendance code with its hours. The view model receives a collection of these
 * from the provider and walks it row by row, then detail by detail, to build the export file.
 * Every setter stores the value and passes its own property name as a literal string to
 * OnPropertyChanged, so renaming a property needs that string changed too.
 */
using Libreria;
using System;
using System.Collections.Generic;

namespace GPEsportazionePresenze.Model
{
    public class GPDatiEsportazionePresenze :ZENRELORModel
    {
        public GPDatiEsportazionePresenze()
        {}

        private int idrapportolavoro;
        public int IdRapportoLavoro
        {
            get
            {
                return idrapportolavoro;
            }
            set
            {
                idrapportolavoro = value;
                OnPropertyChanged("IdRapportoLavoro");
            }
        }
        private int idazienda;
        public int IdAzienda
        {
            get
            {
                return idazienda;
            }
            set
            {
                idazienda = value;
                OnPropertyChanged("IdAzienda");
            }
        }
        /// <summary>
        /// Every exported row needs a value here. The export reads .Value and writes it either
        /// zero-padded or as the CodDipendenteRilPres attribute. In the XML format, consecutive
        /// rows with the same value are grouped under one employee.
        /// </summary>
        private int? identificativopresenze;
        public int? IdentificativoPresenze
        {
            get
            {
                return identificativopresenze;
            }
            set
            {
                identificativopresenze = value;
                OnPropertyChanged("IdentificativoPresenze");
            }
        }

        private string ragionprinevane;
        public string RagionprineVane
        {
            get
            {
                return ragionprinevane;
            }
            set
            {
                ragionprinevane = value;
                OnPropertyChanged("RagionprineVane");
            }
        }

        private DateTime dataodierna;
        public DateTime DataOdierna 
        {
            get
            {
                return dataodierna;
            }
            set
            {
                dataodierna = value;
                OnPropertyChanged("DataOdierna");
            }
        }
        /// <summary>
        /// When the export settings ask for the open-day check, any row with this set stops the
        /// export before the file is touched.
        /// </summary>
        private bool swanomalia;
        public bool swAnomalia
        {
            get
            {
                return swanomalia;
            }
            set
            {
                swanomalia = value;
                OnPropertyChanged("swAnomalia");
            }
        }
        /// <summary>
        /// Null or zero means no ordinary hours: the text format writes six blanks and the XML
        /// format writes no Movimento for them.
        /// </summary>
        private TimeSpan? orelavorate;
        public TimeSpan? OreLavorate
        {
            get
            {
                return orelavorate;
            }
            set
            {
                orelavorate = value;
                OnPropertyChanged("OreLavorate");
            }
        }

        /// <summary>
        /// The export enumerates this for every row, so it must be non-null even when it is empty.
        /// </summary>
        private IEnumerable<GPDatiEsportazionePresenzeDettaglio> gpdatiesportazionepresenzedettaglio;
        public IEnumerable<GPDatiEsportazionePresenzeDettaglio> GPDatiEsportazionePresenzeDettaglio
        {
            get
            {
                return gpdatiesportazionepresenzedettaglio;
            }
            set
            {
                gpdatiesportazionepresenzedettaglio = value;
                OnPropertyChanged("GPDatiEsportazionePresenzeDettaglio");
            }
        }
     }

    public class GPDatiEsportazionePresenzeDettaglio : ZENRELORModel
    {
        public GPDatiEsportazionePresenzeDettaglio()
        {}

        private string tipo;
        public string Tipo
        {
            get
            {
                return tipo;
            }
            set
            {
                tipo = value;
                OnPropertyChanged("Tipo");
            }
        }

        /// <summary>
        /// In the text export, code id 51 gets a fixed 6.67 hours for one specific company.
        /// </summary>
        private int idpresenzecodici;
        public int IdPresenzeCodici
        {
            get
            {
                return idpresenzecodici;
            }
            set
            {
                idpresenzecodici = value;
                OnPropertyChanged("IdPresenzeCodici");
            }
        }
        private string codicepresenza;
        public string CodicePresenza
        {
            get
            {
                return codicepresenza;
            }
            set
            {
                codicepresenza = value;
                OnPropertyChanged("CodicePresenza");
            }
        }
        private TimeSpan ore;
        public TimeSpan Ore
        {
            get
            {
                return ore;
            }
            set
            {
                ore = value;
                OnPropertyChanged("Ore");
            }
        }
     }
}
