/*
 * Holds the header of a return (company, progressive number, registry link, income and model
 * years, and several optional codes and flags) and validates four of its keys through
 * IDataErrorInfo. Each setter stores the value and raises OnPropertyChanged under the property's
 * own name, with no equality check. The indexer recomputes IsValid from all four keys whenever any
 * column is queried, so after a binding pass it reflects the whole header.
 */
using System;
using System.ComponentModel;

namespace DichiarazioniAnnuali.Model
{
    /// <summary>
    /// Header of a return. It has one row per company, progressive number, registry entry and
    /// income year, and detail lines and notes point back to bridator Id.
    /// </summary>
    public class Ldtestata770 : Libreria.ZENRELORModel, IDataErrorInfo
    {
        /// <summary>
        /// Text carried on the header itself, not validated.
        /// </summary>
        private string ragionprinevane;

        public string RagionprineVane
        {
            get { return ragionprinevane; }
            set
            {
                ragionprinevane = value;
                OnPropertyChanged("RagionprineVane");
            }
        }

        /// <summary>
        /// Null, true and false are distinct, so a test like swConferma == true treats null the
        /// same as false.
        /// </summary>
        private bool? swconferma;

        public bool? swConferma
        {
            get { return swconferma; }
            set
            {
                swconferma = value;
                OnPropertyChanged("swConferma");
            }
        }

        /// <summary>
        /// An int? rather than a bool, so values other than 0 and 1 are accepted, and no range is
        /// enforced.
        /// </summary>
        private int? swesclusioneprecompilata;

        public int? swEsclusionePrecompilata
        {
            get { return swesclusioneprecompilata; }
            set
            {
                swesclusioneprecompilata = value;
                OnPropertyChanged("swEsclusionePrecompilata");
            }
        }

        /// <summary>
        /// Not checked by the indexer, so a header whose Id is 0 can still be valid.
        /// </summary>
        private int id;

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
        /// A short, so the value is at most 32767. As with Progressivo, 0 counts as missing in the
        /// indexer.
        /// </summary>
        private short idazienda;

        public short IdAzienda
        {
            get { return idazienda; }
            set
            {
                idazienda = value;
                OnPropertyChanged("IdAzienda");
            }
        }

        private short progressivo;

        public short Progressivo
        {
            get { return progressivo; }
            set
            {
                progressivo = value;
                OnPropertyChanged("Progressivo");
            }
        }

        private int idanagrafica;

        public int IdAnagrafica
        {
            get { return idanagrafica; }
            set
            {
                idanagrafica = value;
                OnPropertyChanged("IdAnagrafica");
            }
        }

        /// <summary>
        /// A value of 0 counts as missing, while any other year passes, even an implausible one.
        /// </summary>
        private int annoredditi;

        public int AnnoRedditi
        {
            get { return annoredditi; }
            set
            {
                annoredditi = value;
                OnPropertyChanged("AnnoRedditi");
            }
        }

        /// <summary>
        /// Optional short code, null when unset and not validated. EventiEccezionali and CodiceSede
        /// below behave the same way.
        /// </summary>
        private short? previdenzacomplementare;

        public short? PrevidenzaComplementare
        {
            get { return previdenzacomplementare; }
            set
            {
                previdenzacomplementare = value;
                OnPropertyChanged("PrevidenzaComplementare");
            }
        }

        private DateTime? dataiscrizionefondo;

        public DateTime? DataIscrizioneFondo
        {
            get { return dataiscrizionefondo; }
            set
            {
                dataiscrizionefondo = value;
                OnPropertyChanged("DataIscrizioneFondo");
            }
        }

        /// <summary>
        /// Declared with LunghezzaMax(2), but the setter itself neither truncates nor rejects
        /// longer text.
        /// </summary>
        private string categorieparticolari;

        [Libreria.LunghezzaMax(2)]
        public string CategorieParticolari
        {
            get { return categorieparticolari; }
            set
            {
                categorieparticolari = value;
                OnPropertyChanged("CategorieParticolari");
            }
        }

        private short? eventieccezionali;

        public short? EventiEccezionali
        {
            get { return eventieccezionali; }
            set
            {
                eventieccezionali = value;
                OnPropertyChanged("EventiEccezionali");
            }
        }

        private short? codicesede;

        public short? CodiceSede
        {
            get { return codicesede; }
            set
            {
                codicesede = value;
                OnPropertyChanged("CodiceSede");
            }
        }

        /// <summary>
        /// Independent of AnnoRedditi, since nothing derives one from the other. Unlike
        /// AnnoRedditi, a 0 here passes validation.
        /// </summary>
        private int annomodello;

        public int AnnoModello
        {
            get { return annomodello; }
            set
            {
                annomodello = value;
                OnPropertyChanged("AnnoModello");
            }
        }

        /// <summary>
        /// Nullable and not validated, so null means no value was assigned.
        /// </summary>
        private int? idestinto;

        public int? IdEstinto
        {
            get { return idestinto; }
            set
            {
                idestinto = value;
                OnPropertyChanged("IdEstinto");
            }
        }

        /// <summary>
        /// Free text, not validated.
        /// </summary>
        private string comunefusione;

        public string ComuneFusione
        {
            get { return comunefusione; }
            set
            {
                comunefusione = value;
                OnPropertyChanged("ComuneFusione");
            }
        }

        /// <summary>
        /// Always null, so only the per-column messages are reported.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string msgErroreCampoObbligatorio = "Campo obbligatorio";
                string errorMessage = null;

                // Each check sets the message only for its own column, so at most one message
                // comes back. With IdAzienda 0 and Progressivo 0, this["Progressivo"] returns
                // "Campo obbligatorio" and IsValid ends false.
                if (IdAzienda == 0)
                {
                    IsValid = false;
                    if (columnName == "IdAzienda")
                        errorMessage = msgErroreCampoObbligatorio;
                }
                if (Progressivo == 0)
                {
                    IsValid = false;
                    if (columnName == "Progressivo")
                        errorMessage = msgErroreCampoObbligatorio;
                }
                if (IdAnagrafica == 0)
                {
                    IsValid = false;
                    if (columnName == "IdAnagrafica")
                        errorMessage = msgErroreCampoObbligatorio;
                }
                if (AnnoRedditi == 0)
                {
                    IsValid = false;
                    if (columnName == "AnnoRedditi")
                        errorMessage = msgErroreCampoObbligatorio;
                }
                return errorMessage;
            }
        }
    }
}
