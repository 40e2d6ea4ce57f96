/*
 * Models one entry of a coded table keyed by TipoTabelle and Codice. Beyond the key it has a
 * description, an optional validity window, two movement flags, an optional IdParent, a set of
 * short code fields, and range and value figures. Every property writes its field and calls the
 * inherited OnPropertyChanged. Most carry LunghezzaMax or CifreIntere/CifreDecimali attributes
 * from Libreria, which this class never reads itself. The IDataErrorInfo indexer is the only
 * validation here and covers just TipoTabelle, Codice and Descrizione.
 */
using System;
using Libreria;
using System.ComponentModel;

namespace LibreriaMagazzino.Model
{
    [Serializable]
    public class Tabelleaccise : ZENRELORModel, IDataErrorInfo
    {
        int id;
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged();
            }
        }
        string tipotabelle;
        [LunghezzaMax(10)]
        public string TipoTabelle
        {
            get { return tipotabelle; }
            set
            {
                tipotabelle = value;
                OnPropertyChanged();
            }
        }
        string codice;
        [LunghezzaMax(18)]
        public string Codice
        {
            get { return codice; }
            set
            {
                codice = value;
                OnPropertyChanged();
            }
        }
        string descrizione;
        [LunghezzaMax(999)]
        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged();
            }
        }
        /// <summary>
        /// ValiditaDal and ValiditaAl are both optional and the indexer checks neither, so either
        /// may stay null and they are not compared with each other.
        /// </summary>
        DateTime? validitadal;
        public DateTime? ValiditaDal
        {
            get { return validitadal; }
            set
            {
                validitadal = value;
                OnPropertyChanged();
            }
        }
        DateTime? validitaal;
        public DateTime? ValiditaAl
        {
            get { return validitaal; }
            set
            {
                validitaal = value;
                OnPropertyChanged();
            }
        }
        string descrizioneaggiuntiva;
        [LunghezzaMax(50)]
        public string DescrizioneAggiuntiva
        {
            get { return descrizioneaggiuntiva; }
            set
            {
                descrizioneaggiuntiva = value;
                OnPropertyChanged();
            }
        }
        /// <summary>
        /// MovimentiInterni and MovimentiEsterni are nullable flags, so each has three states:
        /// true, false and unset.
        /// </summary>
        bool? movimentiinterni;
        public bool? MovimentiInterni
        {
            get { return movimentiinterni; }
            set
            {
                movimentiinterni = value;
                OnPropertyChanged();
            }
        }
        bool? movimentiesterni;
        public bool? MovimentiEsterni
        {
            get { return movimentiesterni; }
            set
            {
                movimentiesterni = value;
                OnPropertyChanged();
            }
        }
        /// <summary>
        /// Nullable, so a row can stand without a parent; nothing here ties IdParent to an existing
        /// Id.
        /// </summary>
        int? idparent;
        public int? IdParent
        {
            get { return idparent; }
            set
            {
                idparent = value;
                OnPropertyChanged();
            }
        }
        /// <summary>
        /// Cpa, Nc, Taric, Cadd, Um and Capitolo carry LunghezzaMax values from 2 to 8, and the
        /// indexer requires none of them.
        /// </summary>
        string cpa;
        [LunghezzaMax(4)]
        public string Cpa
        {
            get { return cpa; }
            set
            {
                cpa = value;
                OnPropertyChanged();
            }
        }
        string nc;
        [LunghezzaMax(8)]
        public string Nc
        {
            get { return nc; }
            set
            {
                nc = value;
                OnPropertyChanged();
            }
        }
        string taric;
        [LunghezzaMax(2)]
        public string Taric
        {
            get { return taric; }
            set
            {
                taric = value;
                OnPropertyChanged();
            }
        }
        string cadd;
        [LunghezzaMax(4)]
        public string Cadd
        {
            get { return cadd; }
            set
            {
                cadd = value;
                OnPropertyChanged();
            }
        }
        string um;
        [LunghezzaMax(3)]
        public string Um
        {
            get { return um; }
            set
            {
                um = value;
                OnPropertyChanged();
            }
        }
        string capitolo;
        [LunghezzaMax(4)]
        public string Capitolo
        {
            get { return capitolo; }
            set
            {
                capitolo = value;
                OnPropertyChanged();
            }
        }
        /// <summary>
        /// TagliaDa and TagliaA both carry CifreIntere(2) and CifreDecimali(2), and this class
        /// never compares the two ends.
        /// </summary>
        decimal? tagliada;
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? TagliaDa
        {
            get { return tagliada; }
            set
            {
                tagliada = value;
                OnPropertyChanged();
            }
        }
        decimal? tagliaa;
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? TagliaA
        {
            get { return tagliaa; }
            set
            {
                tagliaa = value;
                OnPropertyChanged();
            }
        }
        /// <summary>
        /// Valore carries CifreIntere(2) like the range ends, but CifreDecimali(5) instead of 2.
        /// </summary>
        decimal? valore;
        [CifreIntere(2)]
        [CifreDecimali(5)]
        public decimal? Valore
        {
            get { return valore; }
            set
            {
                valore = value;
                OnPropertyChanged();
            }
        }
        string compatibilitatipocontrassegno;
        [LunghezzaMax(4)]
        public string CompatibilitaTipoContrassegno
        {
            get { return compatibilitatipocontrassegno; }
            set
            {
                compatibilitatipocontrassegno = value;
                OnPropertyChanged();
            }
        }
        public string Error
        {
            get { return null; }
        }
        /// <summary>
        /// Each call resets IsValid to true, then clears it for any empty one of TipoTabelle,
        /// Codice and Descrizione, returning the message only for the asked column. With only
        /// Descrizione empty, asking for "Codice" returns null while IsValid ends false.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string messaggio = "Campo obbligatorio";
                string ret = null;

                if (string.IsNullOrEmpty(TipoTabelle)) { IsValid = false; if (columnName == "TipoTabelle") ret = messaggio; }
                if (string.IsNullOrEmpty(Codice)) { IsValid = false; if (columnName == "Codice") ret = messaggio; }
                if (string.IsNullOrEmpty(Descrizione)) { IsValid = false; if (columnName == "Descrizione") ret = messaggio; }
                return ret;
            }
        }
    }
}
