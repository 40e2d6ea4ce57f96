/*
 * Bindable row describing one worker's employment situation for list views. It carries the linked
 * relationship and variant objects, the person's identity data (name, tax code, birth date), the
 * company id, the hire and operation dates, and role and contract-type codes with their
 * descriptions. It also holds the ids of the latest relationship and variant, the extension count
 * and a selection flag. The class holds no logic of its own: callers fill each property, and the
 * base model's OnPropertyChanged relays the changes to bound controls.
 */
using Libreria;
using RapportiLavoro.BusinessLogic;
using System;

namespace RapportiLavoro.Model
{
    /// <summary>
    /// Row for one employee's hire or contract change, bound to the UI; every setter raises
    /// OnPropertyChanged with bridator own property name, so a rename must change both.
    /// </summary>
    public class RapportiLavoroUnilav : ZENRELORModel
    {
        /// <summary>
        /// Holds the variant object itself, while IdUltimoVariante holds an id; the class does not
        /// keep the two in step.
        /// </summary>
        private Rapportilavorovarianti attivita;
        public Rapportilavorovarianti Attivita
        {
            get { return attivita; }
            set { attivita = value;
                OnPropertyChanged("Attivita");
            }
        }
        /// <summary>
        /// Object form of the relationship; IdUltimoRapporto and IdRapportoLavoro are separate ids
        /// and are not derived from it.
        /// </summary>
        private Rapportilavoro rapportolavoro;
        public Rapportilavoro RapportoLavoro
        {
            get { return rapportolavoro; }
            set { rapportolavoro = value;
                OnPropertyChanged("RapportoLavoro");
            }
        }


        private string cognomenome;
        public string CognomeNome
        {
            get { return cognomenome; }
            set
            {
                cognomenome = value;
                OnPropertyChanged("CognomeNome");
            }
        }

        /// <summary>
        /// IdAnagrafe and CodiceFiscale both point to the person, and neither is checked against
        /// the other.
        /// </summary>
        private int idanagrafe;

        public int IdAnagrafe
        {
            get { return idanagrafe; }
            set
            {
                idanagrafe = value;
                OnPropertyChanged("IdAnagrafe");
            }
        }

        /// <summary>
        /// DateTime is a value type, so a row whose date was never set reports DateTime.MinValue
        /// rather than null.
        /// </summary>
        private DateTime dataassunzione;

        public DateTime DataAssunzione
        {
            get { return dataassunzione; }
            set
            {
                dataassunzione = value;
                OnPropertyChanged("DataAssunzione");
            }
        }

        private DateTime dataoperazione;

        public DateTime DataOperazione
        {
            get { return dataoperazione; }
            set
            {
                dataoperazione = value;
                OnPropertyChanged("DataOperazione");
            }
        }

        /// <summary>
        /// Plain id that stays 0 until it is assigned.
        /// </summary>
        private int idazienda;

        public int IdAzienda
        {
            get { return idazienda; }
            set
            {
                idazienda = value;
                OnPropertyChanged("IdAzienda");
            }
        }

        private int idultimovariante;

        public int IdUltimoVariante
        {
            get { return idultimovariante; }
            set { idultimovariante = value;
                OnPropertyChanged("IdUltimoVariante");
            }
        }

        private int idultimorapporto;

        public int IdUltimoRapporto
        {
            get { return idultimorapporto; }
            set { idultimorapporto = value;
                OnPropertyChanged("IdUltimoRapporto");
            }
        }

        private string mansione;

        public string Mansione
        {
            get { return mansione; }
            set { mansione = value;
                OnPropertyChanged("Mansione");
            }
        }

        /// <summary>
        /// Each code field sits beside its description field (DescrizioneTipologia,
        /// DescrizioneQualifica), and setting one never updates the other.
        /// </summary>
        private string tipologiacontrattuale;

        public string TipologiaContrattuale
        {
            get { return tipologiacontrattuale; }
            set { tipologiacontrattuale = value;
                OnPropertyChanged("TipologiaContrattuale");
            }
        }

        private string qualificaprofessionale;

        public string QualificaProfessionale
        {
            get { return qualificaprofessionale; }
            set { qualificaprofessionale = value;
                OnPropertyChanged("QualificaProfessionale");
            }
        }

        private string descrizionetipologia;

        public string DescrizioneTipologia
        {
            get { return descrizionetipologia; }
            set { descrizionetipologia = value;
                OnPropertyChanged("DescrizioneTipologia");
            }
        }

        private string descrizionequalifica;

        public string DescrizioneQualifica
        {
            get { return descrizionequalifica; }
            set { descrizionequalifica = value;
                OnPropertyChanged("DescrizioneQualifica");
            }
        }

        private string codicefiscale;

        public string CodiceFiscale
        {
            get { return codicefiscale; }
            set { codicefiscale = value;
                OnPropertyChanged("CodiceFiscale");
            }
        }

        private DateTime datanascita;

        public DateTime DataNascita
        {
            get { return datanascita; }
            set { datanascita = value;
                OnPropertyChanged("DataNascita");
            }
        }

        /// <summary>
        /// Nullable, unlike the other ids, so a row can carry no relationship id at all.
        /// </summary>
        private int? idrapportolavoro;

        public int? IdRapportoLavoro
        {
            get { return idrapportolavoro; }
            set {
                idrapportolavoro = value;
            }
        }

        /// <summary>
        /// Plain int with a default of 0; there is no range check, so negative values are stored as
        /// given.
        /// </summary>
        private int numeroproroghe;

        public int NumeroProroghe
        {
            get { return numeroproroghe; }
            set { numeroproroghe = value;
                OnPropertyChanged("NumeroProroghe");
            }
        }

        /// <summary>
        /// Holds UI selection state only and is not tied to any other field here.
        /// </summary>
        private bool selezionato;

        public bool Selezionato
        {
            get { return selezionato; }
            set { selezionato = value;
                OnPropertyChanged("Selezionato");
            }
        }


    }
}
