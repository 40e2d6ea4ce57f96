/*
 * Holds the calculated figures for one payslip event: day counts, indennita, integrazione and
 * trattenuto amounts with their codes, and related amounts. Each setter stores its field and then
 * calls OnPropertyChanged with its own property name. The class also implements IDataErrorInfo so
 * a binding layer can ask for a message per property. The indexer checks only IdCedoliniEventi,
 * IdCedolini and Progressivo, treats 0 as missing, and recomputes the inherited IsValid flag from
 * all three on every lookup. Error always returns null, so no object-level message is ever
 * reported.
 */
using System;
using Libreria;
using System.ComponentModel;

namespace CalcoloCedolini.Model
{
    public class Cedolinieventicalcoli : ZENRELORModel, IDataErrorInfo
    {
        /// <summary>
        /// Id is not among the checked keys, so a record whose Id is still 0 can pass validation.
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
        /// IdCedoliniEventi, IdCedolini and Progressivo are non-nullable ints that default to 0,
        /// which is the very value the indexer treats as missing. A freshly built instance
        /// therefore reads as invalid.
        /// </summary>
        private int idcedolinieventi;
        public int IdCedoliniEventi
        {
            get { return idcedolinieventi; }
            set
            {
                idcedolinieventi = value;
                OnPropertyChanged("IdCedoliniEventi");
            }
        }
        private int idcedolini;
        public int IdCedolini
        {
            get { return idcedolini; }
            set
            {
                idcedolini = value;
                OnPropertyChanged("IdCedolini");
            }
        }
        /// <summary>
        /// Only 0 fails the check, so a negative Progressivo passes.
        /// </summary>
        private int progressivo;
        public int Progressivo
        {
            get { return progressivo; }
            set
            {
                progressivo = value;
                OnPropertyChanged("Progressivo");
            }
        }
        /// <summary>
        /// Tipo carries LunghezzaMax(2), but the indexer does not check it and the setter accepts
        /// any string or null.
        /// </summary>
        private string? tipo;
        [LunghezzaMax(2)]
        public string? Tipo
        {
            get { return tipo; }
            set
            {
                tipo = value;
                OnPropertyChanged("Tipo");
            }
        }
        private DateTime? datainizio;
        public DateTime? DataInizio
        {
            get { return datainizio; }
            set
            {
                datainizio = value;
                OnPropertyChanged("DataInizio");
            }
        }
        private DateTime? datafine;
        public DateTime? DataFine
        {
            get { return datafine; }
            set
            {
                datafine = value;
                OnPropertyChanged("DataFine");
            }
        }
        /// <summary>
        /// The day counts are nullable and unchecked. The indexer never looks at them, so null or
        /// negative values pass.
        /// </summary>
        private int? giorniindennizzati;
        public int? GiorniIndennizzati
        {
            get { return giorniindennizzati; }
            set
            {
                giorniindennizzati = value;
                OnPropertyChanged("GiorniIndennizzati");
            }
        }
        private int? giorninonindennizzati;
        public int? GiorniNonIndennizzati
        {
            get { return giorninonindennizzati; }
            set
            {
                giorninonindennizzati = value;
                OnPropertyChanged("GiorniNonIndennizzati");
            }
        }
        /// <summary>
        /// ImportoIndennita, ImportoIntegrazione and ImportoTrattenuto carry CifreIntere(4) and
        /// CifreDecimali(2). The setters themselves store any decimal unchanged.
        /// </summary>
        private decimal? importoindennita;
        [CifreIntere(4), CifreDecimali(2)]
        public decimal? ImportoIndennita
        {
            get { return importoindennita; }
            set
            {
                importoindennita = value;
                OnPropertyChanged("ImportoIndennita");
            }
        }
        private decimal? importointegrazione;
        [CifreIntere(4), CifreDecimali(2)]
        public decimal? ImportoIntegrazione
        {
            get { return importointegrazione; }
            set
            {
                importointegrazione = value;
                OnPropertyChanged("ImportoIntegrazione");
            }
        }
        /// <summary>
        /// A separate stored factor. Nothing in this class multiplies it into ImportoIntegrazione
        /// or any other amount.
        /// </summary>
        private decimal? moltiplicatoreintegrazione;
        [CifreIntere(3), CifreDecimali(2)]
        public decimal? MoltiplicatoreIntegrazione
        {
            get { return moltiplicatoreintegrazione; }
            set
            {
                moltiplicatoreintegrazione = value;
                OnPropertyChanged("MoltiplicatoreIntegrazione");
            }
        }
        private decimal? importotrattenuto;
        [CifreIntere(4), CifreDecimali(2)]
        public decimal? ImportoTrattenuto
        {
            get { return importotrattenuto; }
            set
            {
                importotrattenuto = value;
                OnPropertyChanged("ImportoTrattenuto");
            }
        }
        private decimal? assenzalavoro;
        [CifreIntere(3), CifreDecimali(2)]
        public decimal? AssenzaLavoro
        {
            get { return assenzalavoro; }
            set
            {
                assenzalavoro = value;
                OnPropertyChanged("AssenzaLavoro");
            }
        }
        private decimal? maternitadlgs151;
        [CifreIntere(4), CifreDecimali(2)]
        public decimal? MaternitaDlgs151
        {
            get { return maternitadlgs151; }
            set
            {
                maternitadlgs151 = value;
                OnPropertyChanged("MaternitaDlgs151");
            }
        }
        /// <summary>
        /// The three code properties match the three amounts above by name only. No link between a
        /// code and its amount is enforced here.
        /// </summary>
        private int? codiceindennita;
        public int? CodiceIndennita
        {
            get { return codiceindennita; }
            set
            {
                codiceindennita = value;
                OnPropertyChanged("CodiceIndennita");

            }
        }
        private int? codiceintegrazione;
        public int? CodiceIntegrazione
        {
            get { return codiceintegrazione; }
            set
            {
                codiceintegrazione = value;
                OnPropertyChanged("CodiceIntegrazione");

            }
        }
        private int? codicetrattenuta;
        public int? CodiceTrattenuta
        {
            get { return codicetrattenuta; }
            set
            {
                codicetrattenuta = value;
                OnPropertyChanged("CodiceTrattenuta");

            }
        }
        /// <summary>
        /// Stored as short?, unlike the int? counters around it, so its range is that of a short.
        /// </summary>
        private short? differenzeaccredito;
        public short? DifferenzeAccredito
        {
            get { return differenzeaccredito; }
            set
            {
                differenzeaccredito = value;
                OnPropertyChanged("DifferenzeAccredito");
            }
        }
        private int? giornicarenzainfortunio;
        public int? GiorniCarenzaInfortunio
        {
            get { return giornicarenzainfortunio; }
            set
            {
                giornicarenzainfortunio = value;
                OnPropertyChanged("GiorniCarenzaInfortunio");
            }
        }
        private decimal? importocarenzainfortunio;
        [CifreIntere(4), CifreDecimali(2)]
        public decimal? ImportoCarenzaInfortunio
        {
            get { return importocarenzainfortunio; }
            set
            {
                importocarenzainfortunio = value;
                OnPropertyChanged("ImportoCarenzaInfortunio");
            }
        }
        private decimal? mancatolavoro;
        [CifreIntere(4), CifreDecimali(2)]
        public decimal? MancatoLavoro
        {
            get { return mancatolavoro; }
            set
            {
                mancatolavoro = value;
                OnPropertyChanged("MancatoLavoro");
            }
        }
        /// <summary>
        /// Kept apart from GiorniIndennizzati, and no relation between the two is worked out in
        /// this class.
        /// </summary>
        private int? giorniindennizzatiinps;
        public int? GiorniIndennizzatiINPS
        {
            get { return giorniindennizzatiinps; }
            set
            {
                giorniindennizzatiinps = value;
                OnPropertyChanged("GiorniIndennizzatiINPS");
            }
        }
        /// <summary>
        /// Always null, so any problem is reported only through the indexer.
        /// </summary>
        public string? Error
        {
            get { return null; }
        }
        /// <summary>
        /// Each call resets IsValid and then runs all three checks, so IsValid reflects the whole
        /// record while the returned text concerns only columnName. Example: with IdCedolini 0 and
        /// Progressivo 5, asking for "Progressivo" returns null but leaves IsValid false. Asking
        /// for "IdCedolini" returns "Campo obbligatorio".
        /// </summary>
        public string? this[string? columnName]
        {
            get
            {
                // The reset comes before the checks. Without it, a record that has since been
                // corrected would keep a false IsValid left by an earlier lookup.
                IsValid = true;
                string? messaggio = "Campo obbligatorio";
                string? result = null;
                // The checks are separate ifs rather than else-ifs, so every zero key clears
                // IsValid even after an earlier one has.
                if (IdCedoliniEventi == 0)
                {
                    IsValid = false;
                    // columnName is compared case-sensitively. A null or unknown name gets null
                    // back but still updates IsValid.
                    if (columnName == "IdCedoliniEventi") result = messaggio;
                }
                if (IdCedolini == 0)
                {
                    IsValid = false;
                    if (columnName == "IdCedolini") result = messaggio;
                }
                if (Progressivo == 0)
                {
                    IsValid = false;
                    if (columnName == "Progressivo") result = messaggio;
                }

                // Null means there is no message for the requested column.
                return result;
            }
        }
        /// <summary>
        /// Leaves the three checked keys at 0, so the first lookup on a new instance sets IsValid
        /// to false.
        /// </summary>
        public Cedolinieventicalcoli()
        {
        }
    }
}
