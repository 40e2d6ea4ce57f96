/*
 * Holds one withholding definition: id, code, description, the TipoRitenuta, TipoMinimale and
 * TipoMassimale strings, codes for DMA and F24, up to two NumeroImponibile values and nullable
 * flags. Every property has a private field whose setter calls OnPropertyChanged with nameof.
 * AltriEnti refers to an instance of this type through its Ente property.
 */
using System;
using Libreria;


namespace CalcoliMensili.Model
{
    /// <summary>
    /// Definition of a withholding or fund contribution, with bridator codes for the returns and for
    /// payment. The nullable flags leave "not set" distinct from false.
    /// </summary>
    public class Ritenuteenti : ZENRELORModel
    {
        private int id;

        public int Id
        {
            get { return this.id; }
            set { this.id = value; OnPropertyChanged(nameof(Id)); }
        }

        private string codice;

        public string Codice
        {
            get { return this.codice; }
            set { this.codice = value; OnPropertyChanged(nameof(Codice)); }
        }

        private string descrizione;

        public string Descrizione
        {
            get { return this.descrizione; }
            set { this.descrizione = value; OnPropertyChanged(nameof(Descrizione)); }
        }

        /// <summary>
        /// TipoRitenuta, TipoMinimale and TipoMassimale are free strings; no attribute or check
        /// here limits their values.
        /// </summary>
        private string tiporitenuta;

        public string TipoRitenuta
        {
            get { return this.tiporitenuta; }
            set { this.tiporitenuta = value; OnPropertyChanged(nameof(TipoRitenuta)); }
        }

        private string tipominimale;

        public string TipoMinimale
        {
            get { return this.tipominimale; }
            set { this.tipominimale = value; OnPropertyChanged(nameof(TipoMinimale)); }
        }

        private string tipomassimale;

        public string TipoMassimale
        {
            get { return this.tipomassimale; }
            set { this.tipomassimale = value; OnPropertyChanged(nameof(TipoMassimale)); }
        }

        /// <summary>
        /// Like the other sw flags here, this is a bool?, which can't be used directly as an if
        /// condition. Compare it with == true or use GetValueOrDefault(), because null is neither
        /// true nor false.
        /// </summary>
        private Boolean? swsoggettasolidarieta;

        public Boolean? swSoggettaSolidarieta
        {
            get { return this.swsoggettasolidarieta; }
            set { this.swsoggettasolidarieta = value; OnPropertyChanged(nameof(swSoggettaSolidarieta)); }
        }

        /// <summary>
        /// CodiceDma and CodiceF24 are independent strings, so one can be set while the other stays
        /// null.
        /// </summary>
        private string codicedma;

        public string CodiceDma
        {
            get { return this.codicedma; }
            set { this.codicedma = value; OnPropertyChanged(nameof(CodiceDma)); }
        }

        /// <summary>
        /// NumeroImponibile1 is a required byte and reads 0 when never set. NumeroImponibile2 is
        /// byte? and stays null until given.
        /// </summary>
        private byte numeroimponibile1;

        public byte NumeroImponibile1
        {
            get { return numeroimponibile1; }
            set { numeroimponibile1 = value; OnPropertyChanged(nameof(NumeroImponibile1)); }
        }

        private byte? numeroimponibile2;

        public byte? NumeroImponibile2
        {
            get { return numeroimponibile2; }
            set { this.numeroimponibile2 = value; OnPropertyChanged(nameof(NumeroImponibile2)); }
        }

        private string codicef24;

        public string CodiceF24
        {
            get { return this.codicef24; }
            set { this.codicef24 = value; OnPropertyChanged(nameof(CodiceF24)); }
        }

        private Boolean? swenteassistenziale;

        public Boolean? swEnteAssistenziale
        {
            get { return this.swenteassistenziale; }
            set { this.swenteassistenziale = value; OnPropertyChanged(nameof(swEnteAssistenziale)); }
        }

        private Boolean? swesclusionemensilitaaggiuntive;

        public Boolean? swEsclusioneMensilitaAggiuntive
        {
            get { return this.swesclusionemensilitaaggiuntive; }
            set { this.swesclusionemensilitaaggiuntive = value; OnPropertyChanged(nameof(swEsclusioneMensilitaAggiuntive)); }
        }

    }
}
