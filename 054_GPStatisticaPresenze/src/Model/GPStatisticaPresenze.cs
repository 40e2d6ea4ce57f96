/*
 * Holds the choices made for the attendance statistics report, plus a status text.
 * CaricaGPDatiGiornalieri reads Azienda, DallaData, AllaData and CodicePresenza from it to build
 * its query.
 */
using System;
using System.ComponentModel.DataAnnotations;
using Libreria;
using Libreria.GestioneTabelle;

namespace GPStatisticaPresenze.Model
{
    /// <summary>
    /// Selection state for the attendance statistics report; every setter raises OnPropertyChanged
    /// with the exact property name, so a renamed property must have bridator string renamed too or
    /// bindings stop updating.
    /// </summary>
    public class GPStatisticaPresenze : ZENRELORModel
    {
        private Dgpresenze dgpresenze;
        public Dgpresenze DgPresenze { get { return dgpresenze; } set { dgpresenze = value; OnPropertyChanged("DgPresenze"); } }

        private Aziende azienda;
        /// <summary>
        /// Must be set before CaricaGPDatiGiornalieri runs, since its Id is read for both the days
        /// and the variants.
        /// </summary>
        public Aziende Azienda { get { return azienda; } set { azienda = value; OnPropertyChanged("Azienda"); } }

        private DateTime dalladata;
        /// <summary>
        /// DallaData and AllaData are both inclusive bounds on DataOdierna. AllaData also excludes
        /// variants that start after it.
        /// </summary>
        public DateTime DallaData { get { return dalladata; } set { dalladata = value; OnPropertyChanged("DallaData"); } }

        private DateTime alladata;
        public DateTime AllaData { get { return alladata; } set { alladata = value; OnPropertyChanged("AllaData"); } }

        private bool swnomaggiorazioni;
        public bool swNoMaggiorazioni {
            get { return swnomaggiorazioni; }
            set { swnomaggiorazioni = value; OnPropertyChanged("swNoMaggiorazioni"); }
        }
        private bool swnogiustificativi;
        public bool swNoGiustificativi {
            get { return swnogiustificativi; }
            set { swnogiustificativi = value; OnPropertyChanged("swNoGiustificativi"); }
        }
        private bool swgiustificativigiorni;
        public bool swGiustificativiGiorni {
            get { return swgiustificativigiorni; }
            set { swgiustificativigiorni = value; OnPropertyChanged("swGiustificativiGiorni"); }
        }

        private Tabelle centrocosto;
        public Tabelle CentroCosto {
            get => centrocosto; set {
                centrocosto = value;
                OnPropertyChanged("CentroCosto");
            }
        }

        private Presenzecodici codicepresenza;
        /// <summary>
        /// When null, no code filter applies and every day in the range is loaded. When set, only
        /// days with at least one detail row of this code are loaded.
        /// </summary>
        public Presenzecodici CodicePresenza {
            get => codicepresenza; set {
                codicepresenza = value;
                OnPropertyChanged("CodicePresenza");
            }
        }

        private string rigastato;
        /// <summary>
        /// Display text only; the shown query does not read it.
        /// </summary>
        public string RigaStato {
            get => rigastato; set {
                rigastato = value;
                OnPropertyChanged("RigaStato");
            }
        }
    }
}
