/*
 * Holds one product line tied to an internal client through IdClientiInterno and to an article
 * through IdArticoli, together with dates, a licence amount, a billing article and status flags.
 * Each property writes its field and then passes its own name to OnPropertyChanged. Validation
 * through IDataErrorInfo treats both link ids as required: 0 in either one marks the object
 * invalid and returns a fixed message for that column.
 */
using Libreria;
using System;
using System.ComponentModel;
using System.ComponentModel.DataAnnotations.Schema;

namespace ClientiInterno.Model
{
    public class Prodottiinterno :  ZENRELORModel, IDataErrorInfo, ICloneable
    {
        public Prodottiinterno() { }

        int id;
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        /// <summary>
        /// Not nullable, so 0 stands for "not set". The indexer below rejects 0, and IdArticoli
        /// follows the same rule.
        /// </summary>
        int idclientiinterno;
        public int IdClientiInterno
        {
            get { return idclientiinterno; }
            set
            {
                idclientiinterno = value;
                OnPropertyChanged("IdClientiInterno");
            }
        }

        int idarticoli;
        public int IdArticoli
        {
            get { return idarticoli; }
            set
            {
                idarticoli = value;
                OnPropertyChanged("IdArticoli");
            }
        }

        string codicearticolo;
        public string CodiceArticolo
        {
            get { return codicearticolo; }
            set
            {
                codicearticolo = value;
                OnPropertyChanged("CodiceArticolo");
            }
        }

        string descrizionearticolo;
        public string DescrizioneArticolo
        {
            get { return descrizionearticolo; }
            set
            {
                descrizionearticolo = value;
                OnPropertyChanged("DescrizioneArticolo");
            }
        }

        bool? dimostrativo;
        [CifreIntere(1)]
        public bool? Dimostrativo
        {
            get { return dimostrativo; }
            set
            {
                dimostrativo = value;
                OnPropertyChanged("Dimostrativo");
            }
        }

        DateTime? datascadenza;
        public DateTime? DataScadenza
        {
            get { return datascadenza; }
            set
            {
                datascadenza = value;
                OnPropertyChanged("DataScadenza");
            }
        }

        DateTime? datafatturazionelicenza;
        public DateTime? DataFatturazioneLicenza
        {
            get { return datafatturazionelicenza; }
            set
            {
                datafatturazionelicenza = value;
                OnPropertyChanged("DataFatturazioneLicenza");
            }
        }

        decimal? importolicenza;
        /// <summary>
        /// CifreIntere(4) and CifreDecimali(2) attach digit limits as metadata only; the setter
        /// stores any decimal value or null as given.
        /// </summary>
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? ImportoLicenza
        {
            get { return importolicenza; }
            set
            {
                importolicenza = value;
                OnPropertyChanged("ImportoLicenza");
            }
        }

        int? idarticolifatturazione;
        public int? IdArticoliFatturazione
        {
            get { return idarticolifatturazione; }
            set
            {
                idarticolifatturazione = value;
                OnPropertyChanged("IdArticoliFatturazione");
            }
        }

        string codicearticolofatturazione;
        public string CodiceArticoloFatturazione
        {
            get { return codicearticolofatturazione; }
            set
            {
                codicearticolofatturazione = value;
                OnPropertyChanged("CodiceArticoloFatturazione");
            }
        }

        string descrizionearticolofatturazione;
        public string DescrizioneArticoloFatturazione
        {
            get { return descrizionearticolofatturazione; }
            set
            {
                descrizionearticolofatturazione = value;
                OnPropertyChanged("DescrizioneArticoloFatturazione");
            }
        }

        /// <summary>
        /// swFatturato and swScadenzaProvvisoria are tri-state, so null has to be handled apart
        /// from false.
        /// </summary>
        bool? swfatturato;
        public bool? swFatturato
        {
            get { return swfatturato; }
            set
            {
                swfatturato = value;
                OnPropertyChanged("swFatturato");
            }
        }

        string endpoint;
        public string Endpoint
        {
            get { return endpoint; }
            set
            {
                endpoint = value;
                OnPropertyChanged("Endpoint");
            }
        }


        bool? swscadenzaprovvisoria;
        public bool? swScadenzaProvvisoria
        {
            get { return swscadenzaprovvisoria; }
            set
            {
                swscadenzaprovvisoria = value;
                OnPropertyChanged("swScadenzaProvvisoria");
            }
        }
        #region IDataError
        /// <summary>
        /// Null means there is no object-level error message; problems are reported only per
        /// column.
        /// </summary>
        public string Error { get { return null; } }

        /// <summary>
        /// IsValid is reset to true and then lowered by either failing check, so it reflects both
        /// required ids together, whichever column is asked. Example: with IdClientiInterno 7 and
        /// IdArticoli 0, asking for "IdClientiInterno" returns null but still leaves IsValid false,
        /// while asking for "IdArticoli" returns "Campo obbligatorio".
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string msgerrore = "Campo obbligatorio";
                string RisultatoErrore = null;


                // The two checks are independent, and each one writes the message only for its own
                // column name, so the second check never overwrites the first one's result.
                if(IdClientiInterno == 0) 
                { 
                    IsValid = false;
                    if(columnName == "IdClientiInterno")
                        RisultatoErrore = msgerrore; 
                }
                if (IdArticoli == 0) 
                { 
                    IsValid = false;
                    if (columnName == "IdArticoli")
                        RisultatoErrore = msgerrore; 
                }

                // Any column other than the two ids, such as CodiceArticolo, always gets null
                // here.
                return RisultatoErrore;
            }
        }
        #endregion
    }
}
