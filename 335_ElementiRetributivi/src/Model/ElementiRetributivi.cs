/*
 * Defines the data-bound payroll element record and a selectable copy of it used for merging.
 * Every property setter stores its value and then raises OnPropertyChanged with the property's
 * name, so bound views refresh. The string indexer does the validation. Each time it is queried,
 * it recomputes the inherited IsValid flag over all required fields and returns a message only for
 * the column asked about. ElementiRetributiviAccorpabili adds a Selezionato tick to a copy of an
 * existing element, so a user can pick merge candidates in a list.
 */
using System;

using System.ComponentModel;

using Libreria;

namespace ElementiRetributivi.Model
{
    /// <summary>
    /// Record edited by the list and management controls and saved through the provider. The Id
    /// stays 0 until the element comes back from storage, and the view model's Accorpa and Cancella
    /// commands rely on that.
    /// </summary>
    public class ElementiRetributivi : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        //String
        private string codice;
        private string descrizione;
        private string tipo;
        private string tipocalcolo;
        //Bool
        private bool swesclusioneriprpt;
        private bool swprovinciale;
        private bool swesclusioneretribuzione;
        //Short
        private short? indicecalcolo;
        //Bool?
        private bool? swassorbibile;
        private bool? swassoggettamentosindacato;
        private bool? swaziendale;


        public int Id
        {
            get
            {
                return id;
            }

            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        [LunghezzaMax(10)]
        public string Codice
        {
            get
            {
                return codice;
            }

            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }

        [LunghezzaMax(20)]
        public string Descrizione
        {
            get
            {
                return descrizione;
            }

            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        [LunghezzaMax(1)]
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

        [LunghezzaMax(1)]
        public string TipoCalcolo
        {
            get
            {
                return tipocalcolo;
            }

            set
            {
                tipocalcolo = value;
                OnPropertyChanged("TipoCalcolo");
            }
        }

        public bool swEsclusioneRiprPT
        {
            get
            {
                return swesclusioneriprpt;
            }

            set
            {
                swesclusioneriprpt = value;
                OnPropertyChanged("swEsclusioneRiprPT");
            }
        }

        public bool swProvinciale
        {
            get
            {
                return swprovinciale;
            }

            set
            {
                swprovinciale = value;
                OnPropertyChanged("swProvinciale");
            }
        }

        public bool swEsclusioneRetribuzione
        {
            get
            {
                return swesclusioneretribuzione;
            }

            set
            {
                swesclusioneretribuzione = value;
                OnPropertyChanged("swEsclusioneRetribuzione");
            }
        }

        public short? IndiceCalcolo
        {
            get
            {
                return indicecalcolo;
            }

            set
            {
                indicecalcolo = value;
                OnPropertyChanged("IndiceCalcolo");
            }
        }

        public bool? swAssorbibile
        {
            get
            {
                return swassorbibile;
            }

            set
            {
                swassorbibile = value;
                OnPropertyChanged("swAssorbibile");
            }
        }

        public bool? swAssoggettamentoSindacato
        {
            get
            {
                return swassoggettamentosindacato;
            }

            set
            {
                swassoggettamentosindacato = value;
                OnPropertyChanged("swAssoggettamentoSindacato");
            }
        }

        public bool? swAziendale
        {
            get
            {
                return swaziendale;
            }

            set
            {
                swaziendale = value;
                OnPropertyChanged("swAziendale");
            }
        }

        /// <summary>
        /// Defaults match the first entries of the view model's ListaTipi ("L") and
        /// ListaTipiCalcolo ("F"). A new element therefore passes the Tipo and TipoCalcolo required
        /// checks, and only Codice is left empty. The nullable flags stay null.
        /// </summary>
        public ElementiRetributivi()
        {
            Tipo = "L";
            TipoCalcolo = "F";
            swEsclusioneRiprPT = false;
            swProvinciale = false;
            swEsclusioneRetribuzione = false;
        }

        /// <summary>
        /// Always null: errors are reported only per column, through the indexer.
        /// </summary>
        public string Error
        {
            get
            {
                return null;
            }
        }
        /// <summary>
        /// Resets IsValid to true and then checks all three required fields whatever column is
        /// asked for, so IsValid ends up describing the whole object. Example: Codice empty and
        /// columnName "Tipo" with Tipo "L" gives IsValid false and returns null. The view model's
        /// AggiornaCommand reads IsValid, so its state follows the last query made by the bindings.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                base.IsValid = true;

                string messaggiocampoobbligatorio = "Campo obbligatorio";
                string messaggio = null;

                if (string.IsNullOrEmpty(Codice))
                {
                    base.IsValid = false;
                    // Only the requested column gets the message; other empty fields just clear
                    // IsValid.
                    if (columnName == "Codice") messaggio = messaggiocampoobbligatorio;
                }

                if (string.IsNullOrEmpty(Tipo))
                {
                    base.IsValid = false;
                    if (columnName == "Tipo") messaggio = messaggiocampoobbligatorio;
                }

                if (string.IsNullOrEmpty(TipoCalcolo))
                {
                    base.IsValid = false;
                    if (columnName == "TipoCalcolo") messaggio = messaggiocampoobbligatorio;
                }

                return messaggio;
            }
        }

    }
    /// <summary>
    /// Candidate row shown in the merge dialog. Selezionato records whether the user ticked it.
    /// </summary>
    public class ElementiRetributiviAccorpabili : ElementiRetributivi
    {
        private bool selezionato;
        public bool Selezionato
        {
            get
            {
                return selezionato;
            }

            set
            {
                selezionato = value;
                OnPropertyChanged("Selezionato");
            }
        }

        /// <summary>
        /// The implicit base constructor runs first and applies the defaults. The copy then
        /// overwrites them from the source element, and Selezionato is cleared so every candidate
        /// starts unticked.
        /// </summary>
        public ElementiRetributiviAccorpabili(ElementiRetributivi elemento)
        {
            GestioneDB.CopiaProprieta<ElementiRetributivi, ElementiRetributiviAccorpabili>(elemento, this);
            Selezionato = false;
        }
    }
}
