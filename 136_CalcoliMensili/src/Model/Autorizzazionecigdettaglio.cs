/*
 * Carries one detail row of a CIG authorization: hours, start and end dates, year and month, a
 * payslip link, several indemnity amounts, small whole-number amounts and nullable flags. Each
 * property has a private field, and its setter stores the value and then calls OnPropertyChanged.
 * Some setters pass nameof and others pass a literal string. Nothing is computed or validated
 * here: every value arrives through a setter and is read back unchanged.
 */
using System;
using Libreria;

namespace CalcoliMensili.Model
{
    public class Autorizzazionecigdettaglio : ZENRELORModel
    {

        private Int32 id;

        public Int32 Id
        {
            get { return this.id; }
            set { this.id = value; OnPropertyChanged(nameof(Id)); }
        }


        /// <summary>
        /// Links this detail to bridator parent authorization by id. The parent object itself is not
        /// held here.
        /// </summary>
        private Int32 idautorizzazionecig;

        public Int32 IdAutorizzazioneCIG
        {
            get { return this.idautorizzazionecig; }
            set { this.idautorizzazionecig = value; OnPropertyChanged(nameof(IdAutorizzazioneCIG)); }
        }



        /// <summary>
        /// Ore is a non-nullable decimal, so a row with no hours holds 0. OreIndennita, further
        /// down, can hold null instead.
        /// </summary>
        private decimal ore;

        public decimal Ore
        {
            get { return this.ore; }
            set { this.ore = value; OnPropertyChanged(nameof(Ore)); }
        }


        /// <summary>
        /// Int16? keeps these amounts whole. A value such as 12.50 can't be stored, and the range
        /// runs from -32768 to 32767.
        /// </summary>
        private Int16? importoanf;

        public Int16? ImportoANF
        {
            get { return this.importoanf; }
            set { this.importoanf = value; OnPropertyChanged(nameof(ImportoANF)); }
        }


        private Int16? trattenutapensionati;

        public Int16? TrattenutaPensionati
        {
            get { return this.trattenutapensionati; }
            set { this.trattenutapensionati = value; OnPropertyChanged(nameof(TrattenutaPensionati)); }
        }


        private bool? swiban;

        public bool? swIBAN
        {
            get { return this.swiban; }
            // The notification uses the literal "swIBAN". Renaming the property won't update this
            // string, so it must be changed by hand to keep bindings notified.
            set { this.swiban = value; OnPropertyChanged("swIBAN"); }
        }


        private bool? swtrattenutasindacato;

        public bool? swTrattenutaSindacato
        {
            get { return this.swtrattenutasindacato; }
            set { this.swtrattenutasindacato = value; OnPropertyChanged(nameof(swTrattenutaSindacato)); }
        }


        /// <summary>
        /// Start and end dates are stored independently of each other. These setters don't compare
        /// DataFine with DataInizio.
        /// </summary>
        private DateTime datainizio;

        public DateTime DataInizio
        {
            get { return this.datainizio; }
            set { datainizio = value; OnPropertyChanged("DataInizio"); }
        }


        private DateTime datafine;

        public DateTime DataFine
        {
            get { return this.datafine; }
            set { datafine = value; OnPropertyChanged("DataFine"); }
        }

        private string tipocig;

        public string Tipocig
        {
            get { return this.tipocig; }
            set { this.tipocig = value; OnPropertyChanged(nameof(Tipocig)); }
        }


        /// <summary>
        /// Anno is Int16 and Mese is a byte, so the types limit them only to 32767 and 255. A month
        /// of 13 would be accepted as stored.
        /// </summary>
        private Int16 anno;

        public Int16 Anno
        {
            get { return this.anno; }
            set { this.anno = value; OnPropertyChanged(nameof(Anno)); }
        }


        private byte mese;

        public byte Mese
        {
            get { return this.mese; }
            set { this.mese = value; OnPropertyChanged(nameof(Mese)); }
        }



        /// <summary>
        /// A whole-number nullable like ImportoANF, so it can also hold a negative difference down
        /// to -32768.
        /// </summary>
        private Int16? differenzeaccredito;

        public Int16? DifferenzeAccredito
        {
            get { return this.differenzeaccredito; }
            set { this.differenzeaccredito = value; OnPropertyChanged("DifferenzeAccredito"); }
        }

        /// <summary>
        /// The payslip is held as an object here, while the parent authorization is held only by
        /// its id.
        /// </summary>
        private Cedolini cedolino;
        public Cedolini Cedolino
        {
            get { return this.cedolino; }
            set { this.cedolino = value; OnPropertyChanged(nameof(Cedolino)); }
        }




        /// <summary>
        /// Each of the four indemnity values is decimal?, so each can be left unset on its own.
        /// Their setters notify with literal names, which must follow any rename.
        /// </summary>
        private decimal? oreindennita;

        public decimal? OreIndennita
        {
            get { return this.oreindennita; }
            set { oreindennita = value; OnPropertyChanged("OreIndennita"); }
        }


        private decimal? importoindennita;

        public decimal? ImportoIndennita
        {
            get { return this.importoindennita; }
            set { importoindennita = value; OnPropertyChanged("ImportoIndennita"); }
        }


        private decimal? rateiindennita;

        public decimal? RateiIndennita
        {
            get { return this.rateiindennita; }
            set { rateiindennita = value; OnPropertyChanged("RateiIndennita"); }
        }


        private decimal? imponibileindennita;

        public decimal? ImponibileIndennita
        {
            get { return this.imponibileindennita; }
            set { imponibileindennita = value; OnPropertyChanged("ImponibileIndennita"); }
        }

        /// <summary>
        /// These flags have three states: null is distinct from false. Readers must decide how to
        /// treat null, for example with GetValueOrDefault().
        /// </summary>
        private Boolean? swescludi10;

        public Boolean? swEscludi10
        {
            get { return this.swescludi10; }
            set { this.swescludi10 = value; OnPropertyChanged(nameof(swEscludi10)); }
        }
        private Boolean? swdetrazionelavorodipendente;

        public Boolean? swDetrazioneLavoroDipendente
        {
            get { return this.swdetrazionelavorodipendente; }
            set { this.swdetrazionelavorodipendente = value; OnPropertyChanged(nameof(swDetrazioneLavoroDipendente)); }
        }
    }
}
