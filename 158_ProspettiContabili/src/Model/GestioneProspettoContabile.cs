/*
 * Gathers the choices used to produce a summary: company, grouping type, activity, cost centre,
 * qualification, insurance qualification and employee, plus a month range with a year and several
 * switches. Selections are held as whole objects (Aziende, Tabelle, Aziendeattivita, Centricosto,
 * Qualifiche), while stored summaries in ProspettiContabili keep plain ids and strings, so
 * converting between the two happens outside this class. Each setter stores its value and calls
 * OnPropertyChanged with its name, and no setter checks or adjusts any other property.
 */
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;

namespace ProspettiContabili.Model
{
    /// <summary>
    /// Model per la classe GestioneProspettoContabile
    /// </summary>
    public class GestioneProspettoContabile : ZENRELORModel
    {
        Aziende azienda;
        /// <summary>
        /// Three fields share the Tabelle type (grouping, insurance qualification and employee), so
        /// a value from the wrong table can be assigned to any of them without a compile error.
        /// </summary>
        Tabelle tiporaggruppamento;
        Aziendeattivita attivita;
        Centricosto centrocosto;
        /// <summary>
        /// Qualifiche resolves to the class in this namespace, ahead of any type brought in by the
        /// using directives. Its QualificaAssicurativa is a string code, while the
        /// QualificaAssicurativa property of this class holds a Tabelle object.
        /// </summary>
        Qualifiche qualifica;
        Tabelle qualificaassicurativa;
        Tabelle dipendente;
        /// <summary>
        /// Months and year are shorts that default to 0. The setters accept any value, so a range
        /// such as DalMese 3 to AlMese 1, or a month of 13, is stored unchanged.
        /// </summary>
        short dalmese, almese, anno;
        bool swsolomesecorrente, swordinaria, swmensilitaaggiuntive, swulterioreelaborazione;
        /// <summary>
        /// IdAziendePosizioni is an id rather than an Aziendeposizioni object. It is the only
        /// nullable value type among these fields, and its default is null rather than 0.
        /// </summary>
        int? idaziendeposizioni;
        bool swescluditributi;

        /// <summary>
        /// Azienda
        /// </summary>
        public Aziende Azienda
        {
            get
            {
                return azienda;
            }
            set
            {
                azienda = value;
                OnPropertyChanged("Azienda");
            }
        }

        public Tabelle TipoRaggruppamento
        {
            get
            {
                return tiporaggruppamento;
            }
            set
            {
                tiporaggruppamento = value;
                OnPropertyChanged("TipoRaggruppamento");
            }
        }

        public Aziendeattivita Attivita
        {
            get
            {
                return attivita;
            }
            set
            {
                attivita = value;
                OnPropertyChanged("Attivita");
            }
        }

        public Centricosto CentroCosto
        {
            get
            {
                return centrocosto;
            }
            set
            {
                centrocosto = value;
                OnPropertyChanged("CentroCosto");
            }
        }

        public Qualifiche Qualifica
        {
            get
            {
                return qualifica;
            }
            set
            {
                qualifica = value;
                OnPropertyChanged("Qualifica");
            }
        }

        /// <summary>
        /// Qualifica Assicurativa
        /// </summary>
        public Tabelle QualificaAssicurativa
        {
            get
            {
                return qualificaassicurativa;
            }
            set
            {
                qualificaassicurativa = value;
                OnPropertyChanged("QualificaAssicurativa");
            }
        }

        public Tabelle Dipendente
        {
            get
            {
                return dipendente;
            }
            set
            {
                dipendente = value;
                OnPropertyChanged("Dipendente");
            }
        }

        public short DalMese
        {
            get
            {
                return dalmese;
            }
            set
            {
                dalmese = value;
                OnPropertyChanged("DalMese");
            }
        }

        public short AlMese
        {
            get
            {
                return almese;
            }
            set
            {
                almese = value;
                OnPropertyChanged("AlMese");
            }
        }

        public short Anno
        {
            get
            {
                return anno;
            }
            set
            {
                anno = value;
                OnPropertyChanged("Anno");
            }
        }

        /// <summary>
        /// swSoloMeseCorrente is stored alongside DalMese and AlMese without changing either of
        /// them, and no setter relates the switch to the range.
        /// </summary>
        public bool swSoloMeseCorrente
        {
            get
            {
                return swsolomesecorrente;
            }
            set
            {
                swsolomesecorrente = value;
                OnPropertyChanged("swSoloMeseCorrente");
            }
        }

        public bool swOrdinaria
        {
            get
            {
                return swordinaria;
            }
            set
            {
                swordinaria = value;
                OnPropertyChanged("swOrdinaria");
            }
        }

        public bool swMensilitaAggiuntive
        {
            get
            {
                return swmensilitaaggiuntive;
            }
            set
            {
                swmensilitaaggiuntive = value;
                OnPropertyChanged("swMensilitaAggiuntive");
            }
        }

        public bool swUlterioreElaborazione
        {
            get
            {
                return swulterioreelaborazione;
            }
            set
            {
                swulterioreelaborazione = value;
                OnPropertyChanged("swUlterioreElaborazione");
            }
        }

        public int? IdAziendePosizioni
        {
            get
            {
                return idaziendeposizioni;
            }
            set
            {
                idaziendeposizioni = value;
                OnPropertyChanged("IdAziendePosizioni");
            }
        }

        /// <summary>
        /// swEscludiTributi is a plain bool, so it defaults to false, as do the other four
        /// switches.
        /// </summary>
        public bool swEscludiTributi
        {
            get
            {
                return swescluditributi;
            }
            set
            {
                swescluditributi = value;
                OnPropertyChanged("swEscludiTributi");
            }
        }
    }
}
