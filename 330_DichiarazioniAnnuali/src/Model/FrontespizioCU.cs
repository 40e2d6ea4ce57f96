/*
 * Bindable record for one company and year, holding the counts NumeroLD and NumeroLA, nullable
 * flags with a sw prefix, an intermediary fiscal code, the SedeEntratelSostituto and
 * SedeEntratelIntermediario strings, commitment and signature dates, and the ImpegnoATrasmettere
 * and EventiEccezionali codes. Each setter writes its field and then calls OnPropertyChanged with
 * a literal property name, so renaming a property means changing that string too.
 * NumeroCertificazioni is the only derived value and is computed on each read from the two counts.
 */
using Libreria;
using System;

namespace DichiarazioniAnnuali.Model
{
    public class FrontespizioCU : ZENRELORModel
    {
        private int id;

        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        /// <summary>
        /// IdAzienda is a short, while Id and Anno are int, so a company id above 32767 cannot be
        /// stored.
        /// </summary>
        private short idazienda;

        public short IdAzienda
        {
            get { return idazienda; }
            set { idazienda = value; OnPropertyChanged("IdAzienda"); }
        }

        private int anno;

        public int Anno
        {
            get { return anno; }
            set { anno = value; OnPropertyChanged("Anno"); }
        }

        /// <summary>
        /// Every sw flag here is bool?, so it has three states: null when never set, true or false.
        /// Code that tests these flags has to treat null separately from false.
        /// </summary>
        private bool? swannullamento;

        public bool? swAnnullamento
        {
            get { return swannullamento; }
            set { swannullamento = value; OnPropertyChanged("swAnnullamento"); }
        }

        private bool? swsostituzione;

        public bool? swSostituzione
        {
            get { return swsostituzione; }
            set { swsostituzione = value; OnPropertyChanged("swSostituzione"); }
        }

        private int? numerold;

        public int? NumeroLD
        {
            get { return numerold; }
            set { numerold = value; OnPropertyChanged("NumeroLD"); }
        }

        private int? numerola;

        public int? NumeroLA
        {
            get { return numerola; }
            set { numerola = value; OnPropertyChanged("NumeroLA"); }
        }

        private bool? swct;

        public bool? swCT
        {
            get { return swct; }
            set { swct = value; OnPropertyChanged("swCT"); }
        }

        private string codicefiscaleintermediario;
        /// <summary>
        /// The LunghezzaMax(16) attribute only annotates the property. The setter stores a string
        /// of any length.
        /// </summary>
        [LunghezzaMax(16)]
        public string? CodiceFiscaleIntermediario
        {
            get { return codicefiscaleintermediario; }
            set { codicefiscaleintermediario = value; OnPropertyChanged("CodiceFiscaleIntermediario"); }
        }

        /// <summary>
        /// ImpegnoATrasmettere and EventiEccezionali are nullable shorts, not flags, and this class
        /// puts no range on their values.
        /// </summary>
        private short? impegnoatrasmettere;

        public short? ImpegnoATrasmettere
        {
            get { return impegnoatrasmettere; }
            set { impegnoatrasmettere = value; OnPropertyChanged("ImpegnoATrasmettere"); }
        }

        private DateTime? dataimpegno;

        public DateTime? DataImpegno
        {
            get { return dataimpegno; }
            set { dataimpegno = value; OnPropertyChanged("DataImpegno"); }
        }

        private bool? swfirmaintermediario;

        public bool? swFirmaIntermediario
        {
            get { return swfirmaintermediario; }
            set { swfirmaintermediario = value; OnPropertyChanged("swFirmaIntermediario"); }
        }

        private string sedeentratelsostituto;

        public string? SedeEntratelSostituto
        {
            get { return sedeentratelsostituto; }
            set { sedeentratelsostituto = value; OnPropertyChanged("SedeEntratelSostituto"); }
        }

        private bool? swfiscoonline;

        public bool? swFiscoOnline
        {
            get { return swfiscoonline; }
            set { swfiscoonline = value; OnPropertyChanged("swFiscoOnline"); }
        }

        private string sedeentratelintermediario;

        public string? SedeEntratelIntermediario
        {
            get { return sedeentratelintermediario; }
            set { sedeentratelintermediario = value; OnPropertyChanged("SedeEntratelIntermediario"); }
        }

        private bool? swfirmasostituto;

        public bool? swFirmaSostituto
        {
            get { return swfirmasostituto; }
            set { swfirmasostituto = value; OnPropertyChanged("swFirmaSostituto"); }
        }

        private DateTime? datafirmasostituto;

        public DateTime? DataFirmaSostituto
        {
            get { return datafirmasostituto; }
            set { datafirmasostituto = value; OnPropertyChanged("DataFirmaSostituto"); }
        }

        /// <summary>
        /// NumeroCertificazioni is read-only and computed on every read, never stored: NumeroLD 3
        /// and NumeroLA 2 give 5. The NumeroLD and NumeroLA setters announce only their own names,
        /// so nothing bound to this sum is told when it changes.
        /// </summary>
        public int NumeroCertificazioni
        {
            // Both counts are int?, and the result must be a plain int, so each count goes through
            // FunzioniNumeriche.ToInt before the addition.
            get { return FunzioniNumeriche.ToInt(NumeroLD) + FunzioniNumeriche.ToInt(NumeroLA); }
        }

        private short? eventieccezionali;

        public short? EventiEccezionali
        {
            get { return eventieccezionali; }
            set { eventieccezionali = value; OnPropertyChanged("EventiEccezionali"); }
        }

        private bool? swdichiarazionebloccata;

        public bool? swDichiarazioneBloccata
        {
            get { return swdichiarazionebloccata; }
            set { swdichiarazionebloccata = value; OnPropertyChanged("swDichiarazioneBloccata"); }
        }
    }
}
