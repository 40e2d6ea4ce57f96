/*
 * Holds one employee's event as a working row: identity and tax code, a start and end date,
 * several hour figures, payment flags, the year and month, a second date range with hours for
 * split events, and a collection of Autorizzazionecigdettaglio rows. Each property is a private
 * field with a getter that returns it and a setter that writes it first and calls
 * OnPropertyChanged second. No setter checks, converts or compares its value, and no property is
 * computed from another. The links between hours, dates and the split fields therefore hold only
 * if the code filling the row keeps them.
 */
using Libreria;
using System;
using System.Collections.ObjectModel;

namespace AutorizzazioniCIG.Model
{
    /// <summary>
    /// Working row for one employee's event. It can be selected in the grid and carries the detail
    /// rows created from it in AutCigDett. Every setter notifies under bridator literal property name.
    /// </summary>
    public class AppoggioEventi : ZENRELORModel
    {
        /// <summary>
        /// Until a setter runs, the fields keep their type defaults: 0 for int and decimal, false
        /// for seleziona, null for strings, for nullable fields and for autcigdett, and
        /// DateTime.MinValue for the dates.
        /// </summary>
        private int id;
        private int iddipendente;
        private string dipendente;
        private string codicefiscale;
        private string did;
        private DateTime datainizio;
        private DateTime datafine;
        private decimal oredisponibili;
        private decimal oreautorizzate;
        private decimal? oreindennita;
        private decimal autorizzate;
        /// <summary>
        /// Autorizzate has no null state but NonAutorizzate does, so a sum like Autorizzate +
        /// NonAutorizzate is null whenever NonAutorizzate is null; writing NonAutorizzate ?? 0
        /// turns 30 + null into 30 + 0 = 30.
        /// </summary>
        private decimal? nonautorizzate;
        private int idcedolinieventicalcoli;
        private bool seleziona;
        /// <summary>
        /// ImportoANF and TrattenutaPensionati are int? here but decimal? on Autorizzazionicigsr41,
        /// so an explicit (int) cast from there drops the fraction toward zero: 12.75 becomes 12.
        /// </summary>
        private int? importoanf;
        private int? trattenutapensionati;
        private bool? swiban;
        private bool? swtrattenutasindacato;
        private bool? swantedlgs1482015;
        /// <summary>
        /// Nothing in this class creates the collection, so AutCigDett reads null until one is
        /// assigned.
        /// </summary>
        private ObservableCollection<Autorizzazionecigdettaglio> autcigdett;
        /// <summary>
        /// Anno and Mese are int, while Autorizzazionicig uses short and byte, so copying there
        /// needs an explicit cast; nothing here limits Mese to 1 to 12.
        /// </summary>
        private int anno;
        private int mese;
        private DateTime datainizioeventidividi;
        private DateTime datafineeventidividi;
        private decimal oreindennitaeventidividi;

        public int Id
        {
            get => id;
            set
            {
                id = value;
                // The setter does not compare with the old value, so assigning the same Id again
                // still calls OnPropertyChanged. Because the field is written first, a handler
                // that reads Id sees the new value, and every setter below keeps this order.
                OnPropertyChanged("Id");
            }
        }

        public int IdDipendente
        {
            get => iddipendente;
            set
            {
                iddipendente = value;
                OnPropertyChanged("IdDipendente");
            }
        }

        public string Dipendente 
        {
            get => dipendente;
            set
            {
                dipendente = value;
                OnPropertyChanged("Dipendente");
            }
        }

        public string CodiceFiscale
        {
            get => codicefiscale;
            set
            {
                codicefiscale = value;
                OnPropertyChanged("CodiceFiscale");
            }
        }

        public string DID 
        {
            get => did;
            set
            {
                did = value;
                OnPropertyChanged("DID");
            }
        }

        /// <summary>
        /// An unset start reads as DateTime.MinValue, and nothing here requires DataInizio to be on
        /// or before DataFine.
        /// </summary>
        public DateTime DataInizio 
        {
            get => datainizio;
            set
            {
                datainizio = value;
                OnPropertyChanged("DataInizio");
            }
        }


        public DateTime DataFine 
        {
            get => datafine;
            set
            {
                datafine = value;
                OnPropertyChanged("DataFine");
            }
        }


        public decimal OreDisponibili
        {
            get => oredisponibili;
            set
            {
                oredisponibili = value;
                OnPropertyChanged("OreDisponibili");
            }
        }


        public decimal OreAutorizzate
        {
            get => oreautorizzate;
            set
            {
                oreautorizzate = value;
                OnPropertyChanged("OreAutorizzate");
            }
        }


        public decimal? OreIndennita 
        {
            get => oreindennita;
            set
            {
                oreindennita = value;
                OnPropertyChanged("OreIndennita");
            }
        }

        public decimal Autorizzate 
        {
            get => autorizzate;
            set
            {
                autorizzate = value;
                OnPropertyChanged("Autorizzate");
            }
        }

        public decimal? NonAutorizzate 
        {
            get => nonautorizzate;
            set
            {
                nonautorizzate = value;
                OnPropertyChanged("NonAutorizzate");
            }
        }


        public int IdCedoliniEventiCalcoli 
        {
            get => idcedolinieventicalcoli;
            set
            {
                idcedolinieventicalcoli = value;
                OnPropertyChanged("IdCedoliniEventiCalcoli");
            }
        }

        /// <summary>
        /// Selecting a row changes only this flag; the setter leaves AutCigDett and the other
        /// fields untouched.
        /// </summary>
        public bool Seleziona 
        {
            get => seleziona;
            set
            {
                seleziona = value;
                OnPropertyChanged("Seleziona");
            }
        }


        public int? ImportoANF
        {
            get => importoanf;
            set
            {
                importoanf = value;
                OnPropertyChanged("ImportoANF");
            }
        }


        public int? TrattenutaPensionati 
        {
            get => trattenutapensionati;
            set
            {
                trattenutapensionati = value;
                OnPropertyChanged("TrattenutaPensionati");
            }
        }


        public bool? swIBAN 
        {
            get => swiban;
            set
            {
                swiban = value;
                OnPropertyChanged("swIBAN");
            }
        }


        public bool? swTrattenutaSindacato 
        {
            get => swtrattenutasindacato;
            set
            {
                swtrattenutasindacato = value;
                OnPropertyChanged("swTrattenutaSindacato");
            }
        }


        public bool? swAnteDlgs1482015 
        {
            get => swantedlgs1482015;
            set
            {
                swantedlgs1482015 = value;
                OnPropertyChanged("swAnteDlgs1482015");
            }
        }


        /// <summary>
        /// Only swapping in a new collection passes through this setter. Adding or removing items
        /// on the same ObservableCollection raises that collection's CollectionChanged instead and
        /// never calls OnPropertyChanged("AutCigDett").
        /// </summary>
        public ObservableCollection<Autorizzazionecigdettaglio> AutCigDett 
        {
            get => autcigdett;
            set
            {
                // The reference is stored as given, not copied, so the caller and this row share
                // one collection and later changes by either show in both.
                autcigdett = value;
                OnPropertyChanged("AutCigDett");
            }
        }


        public int Anno 
        {
            get => anno;
            set
            {
                anno = value;
                OnPropertyChanged("Anno");
            }
        }


        public int Mese 
        {
            get => mese;
            set
            {
                mese = value;
                OnPropertyChanged("Mese");
            }
        }


        /// <summary>
        /// The "EventiDividi" fields hold a split range and bridator hours separately from DataInizio,
        /// DataFine and OreIndennita, so the original values stay as they were.
        /// </summary>
        public DateTime DataInizioEventiDividi 
        {
            get => datainizioeventidividi;
            set
            {
                datainizioeventidividi = value;
                OnPropertyChanged("DataInizioEventiDividi");
            }
        }


        public DateTime DataFineEventiDividi 
        {
            get => datafineeventidividi;
            set
            {
                datafineeventidividi = value;
                OnPropertyChanged("DataFineEventiDividi");
            }
        }


        /// <summary>
        /// Unlike OreIndennita, this is a plain decimal, so a missing value reads as 0 here and
        /// cannot be told apart from zero hours.
        /// </summary>
        public decimal OreIndennitaEventiDividi 
        {
            get => oreindennitaeventidividi;
            set
            {
                oreindennitaeventidividi = value;
                OnPropertyChanged("OreIndennitaEventiDividi");
            }
        }
    }
}
