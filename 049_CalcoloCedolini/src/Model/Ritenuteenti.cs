/*
 * Models one withholding or contribution body as bindable properties and owns the list of its
 * dated rate rows. Scalar setters store their field and then raise a notification under the
 * property's name. Contributi is the only member that holds other model objects; it is null until
 * something assigns it, and this class never creates or fills it.
 */
using System;
using System.Collections.ObjectModel;
using Libreria;

namespace CalcoloCedolini.Model
{
    /// <summary>
    /// Withholding or contribution body. Bridator dated rates are held in Contributi.
    /// </summary>
    public class Ritenuteenti : ZENRELORModel
    {
        /// <summary>
        /// The fields below that have no access modifier are private by the C# default, the same as
        /// id.
        /// </summary>
        private Int32 id;
        string codice;
        string descrizione;
        string tiporitenuta;
        string tipominimale;
        string tipomassimale;
        Boolean? swsoggettasolidarieta;
        string codicedma;
        /// <summary>
        /// NumeroImponibile1 is a non-nullable Byte, so it reads 0 when unset and holds only 0
        /// through 255; NumeroImponibile2 is Byte? and can stay null, so only the second slot can
        /// express no value at all.
        /// </summary>
        Byte numeroimponibile1;
        Byte? numeroimponibile2;
        string codicef24;
        Boolean? swenteassistenziale;
        Boolean? swesclusionemensilitaaggiuntive;
        Boolean? swarrotondamento;
        Boolean? swesclusioneimponibilefiscale;
		Int32? mesianzianitatempideterminati;
        ObservableCollection<Ritenutecontributi> contributi;
        Int32? meseeffettuazione;

        public Int32 Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        /// <summary>
        /// Codice and Descrizione take LunghezzaMax(10) and LunghezzaMax(40); the single-letter
        /// code fields below take LunghezzaMax(1) and CodiceF24 takes LunghezzaMax(4).
        /// </summary>
        [LunghezzaMax(10)]
        public String Codice
        {
            get { return codice; }
            set { codice = value; OnPropertyChanged("Codice"); }
        }
        [LunghezzaMax(40)]
        public String Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }

        [LunghezzaMax(1)]
        public String TipoRitenuta
        {
            get { return tiporitenuta; }
            set { tiporitenuta = value; OnPropertyChanged("TipoRitenuta"); }
        }

        [LunghezzaMax(1)]
        public String TipoMinimale
        {
            get { return tipominimale; }
            set { tipominimale = value; OnPropertyChanged("TipoMinimale"); }
        }

        [LunghezzaMax(1)]
        public String TipoMassimale
        {
            get { return tipomassimale; }
            set { tipomassimale = value; OnPropertyChanged("TipoMassimale"); }
        }

        /// <summary>
        /// Unlike the flags on the pay element, every sw flag here is Boolean?, so null, true and
        /// false are three separate states.
        /// </summary>
        public Boolean? swSoggettaSolidarieta
        {
            get { return swsoggettasolidarieta; }
            set { swsoggettasolidarieta = value; OnPropertyChanged("swSoggettaSolidarieta"); }
        }

        [LunghezzaMax(1)]
        public String CodiceDma
        {
            get { return codicedma; }
            set { codicedma = value; OnPropertyChanged("CodiceDma"); }
        }

        public Byte NumeroImponibile1
        {
            get { return numeroimponibile1; }
            set { numeroimponibile1 = value; OnPropertyChanged("NumeroImponibile1"); }
        }
        public Byte? NumeroImponibile2
        {
            get { return numeroimponibile2; }
            set { numeroimponibile2 = value; OnPropertyChanged("NumeroImponibile2"); }
        }

        [LunghezzaMax(4)]
        public String CodiceF24
        {
            get { return codicef24; }
            set { codicef24 = value; OnPropertyChanged("CodiceF24"); }
        }
        public Boolean? swEnteAssistenziale
        {
            get { return swenteassistenziale; }
            set { swenteassistenziale = value; OnPropertyChanged("swEnteAssistenziale"); }
        }
        public Boolean? swEsclusioneMensilitaAggiuntive
        {
            get { return swesclusionemensilitaaggiuntive; }
            set { swesclusionemensilitaaggiuntive = value; OnPropertyChanged("swEsclusioneMensilitaAggiuntive"); }
        }
        public Boolean? swArrotondamento
        {
            get { return swarrotondamento; }
            set { swarrotondamento = value; OnPropertyChanged("swArrotondamento"); }
        }

        public Boolean? swEsclusioneImponibileFiscale
        {
            get { return swesclusioneimponibilefiscale; }
            set { swesclusioneimponibilefiscale = value; OnPropertyChanged("swEsclusioneImponibileFiscale"); }
        }

        public Int32? MesiAnzianitaTempiDeterminati
        {
            get { return mesianzianitatempideterminati; }
            set { mesianzianitatempideterminati = value; OnPropertyChanged("MesiAnzianitaTempiDeterminati"); }
        }

        /// <summary>
        /// Assigning a new collection raises the Contributi notification, but adding or removing
        /// rows in the existing collection never passes through this setter; those changes are
        /// reported only by the ObservableCollection's own CollectionChanged event, and edits to a
        /// row's fields are raised by that row.
        /// </summary>
        public ObservableCollection<Ritenutecontributi> Contributi
        {
            get { return contributi; }
            set { contributi = value; OnPropertyChanged("Contributi"); }
        }

        public Int32? MeseEffettuazione
        {
            get { return meseeffettuazione; }
            set { meseeffettuazione = value; OnPropertyChanged("MeseEffettuazione"); }
        }
    }
}
