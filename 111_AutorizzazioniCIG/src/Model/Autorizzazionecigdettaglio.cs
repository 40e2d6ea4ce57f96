/*
 * Holds one detail line of an authorization: a Tipo, the employee and tax code, a date range,
 * hours and not-authorized hours, payment and deduction flags, the links IdAutorizzazioneCIG and
 * IdCedoliniEventiCalcoli, and the year and month. Each setter writes its private field and then
 * calls OnPropertyChanged with the property name. None validates, converts or compares its value,
 * so assigning an unchanged value still notifies. Under #nullable disable, Tipo, Dipendente and
 * CodiceFiscale may hold null without compiler warnings.
 */
using Libreria;
using System;

#nullable disable

namespace AutorizzazioniCIG.Model
{
    /// <summary>
    /// The same type fills AppoggioEventi.AutCigDett and
    /// Autorizzazionicig.AutorizzazioneCIGDettaglio, so one instance placed in both is a single
    /// object, and an edit made through either is seen in both.
    /// </summary>
    public class Autorizzazionecigdettaglio : ZENRELORModel
    {
        private int id;
        private string tipo;
        private string dipendente;
        private string codicefiscale;
        private DateTime datainizio;
        private DateTime datafine;
        /// <summary>
        /// Plain int that reads 0 until assigned, so an unset link and an Id of 0 look the same;
        /// the same holds for idcedolinieventicalcoli.
        /// </summary>
        private int idautorizzazionecig;
        /// <summary>
        /// ore cannot be null but orenonautorizzate can. By lifted decimal arithmetic, Ore +
        /// OreNonAutorizzate gives null when the second is null, so 8 + null is null while 8 +
        /// (OreNonAutorizzate ?? 0) is 8.
        /// </summary>
        private decimal ore;
        private decimal? orenonautorizzate;
        /// <summary>
        /// ImportoANF and TrattenutaPensionati are int? as on AppoggioEventi, so values copy across
        /// without a cast; Autorizzazionicigsr41 holds them as decimal? and needs a conversion.
        /// </summary>
        private int? importoanf;
        private int? trattenutapensionati;
        private bool? swiban;
        private bool? swtrattenutasindacato;
        private bool? swdetrazionelavorodipendente;
        private bool? swdetrazionecarichifamiliari;
        private bool? swdlgs1482015;
        private int idcedolinieventicalcoli;
        /// <summary>
        /// anno and mese are int here but short and byte on Autorizzazionicig, so copying there
        /// needs an explicit cast, and nothing here limits either value's range.
        /// </summary>
        private int anno;
        private int mese;

        public int Id 
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        /// <summary>
        /// Tipo has no attribute here, while Autorizzazionicig.Tipo is tagged LunghezzaMax(1); this
        /// setter stores text of any length.
        /// </summary>
        public string Tipo 
        {
            get => tipo;
            set
            {
                tipo = value;
                OnPropertyChanged("Tipo");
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
        public int IdAutorizzazioneCIG 
        {
            get => idautorizzazionecig;
            set
            {
                idautorizzazionecig = value;
                OnPropertyChanged("IdAutorizzazioneCIG");
            }
        }
        public decimal Ore 
        {
            get => ore;
            set
            {
                ore = value;
                OnPropertyChanged("Ore");
            }
        }
        public decimal? OreNonAutorizzate 
        {
            get => orenonautorizzate;
            set
            {
                orenonautorizzate = value;
                OnPropertyChanged("OreNonAutorizzate");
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
        public bool? swDetrazioneLavoroDipendente 
        {
            get => swdetrazionelavorodipendente;
            set
            {
                swdetrazionelavorodipendente = value;
                OnPropertyChanged("swDetrazioneLavoroDipendente");
            }
        }
        public bool? swDetrazioneCarichiFamiliari 
        {
            get => swdetrazionecarichifamiliari;
            set
            {
                swdetrazionecarichifamiliari = value;
                OnPropertyChanged("swDetrazioneCarichiFamiliari");
            }
        }
        public bool? swDlgs1482015
        {
            get => swdlgs1482015;
            set
            {
                swdlgs1482015 = value;
                OnPropertyChanged("swDlgs1482015");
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
    }
}
