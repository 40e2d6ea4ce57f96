/*
 * Defines two notifying models, Annotazioni and Tipologierisorse. Each property is backed by a
 * private field whose setter stores the value and then calls the inherited OnPropertyChanged with
 * the property name, with no equality check and no validation. Neither constructor assigns
 * anything, so new instances hold only default values until callers set them.
 */
using System;
using Libreria;

namespace Prenotazioni.Model
{
    [Serializable]
    public class Annotazioni: ZENRELORModel {

        private int id;
        private string descrizione;
        private string sigla;
        /// <summary>
        /// selezione is a non-nullable bool, so a new Annotazioni starts as false and can never be
        /// null, unlike the bool? flags in Tipologierisorse.
        /// </summary>
        private bool selezione;

        public int Id { get => id; set { id = value; this.OnPropertyChanged("Id"); }}
        public string Descrizione { get => descrizione; set { descrizione = value; this.OnPropertyChanged("Descrizione"); }}
        public string Sigla { get => sigla; set { sigla = value; this.OnPropertyChanged("Sigla"); }}
        public bool Selezione { get => selezione; set { selezione = value; this.OnPropertyChanged("Selezione"); }}
        public Annotazioni()
        {
        }
    }


    [Serializable]
    public class Tipologierisorse: ZENRELORModel
    {
        private int id;
        private string tipo;
        private string codice;
        private string descrizione;
        /// <summary>
        /// numeroletti, numerolettimin and numerolettimax are independent short? values; nothing
        /// keeps min at or below max or the single count between them, so a min of 4 with a max of
        /// 2 is stored as given.
        /// </summary>
        private short? numeroletti;
        private bool? swoverbooking;
        private int? idservizi;
        private int? idctrhotel;
        private bool? swstampalibroscarico;
        /// <summary>
        /// swcodicetipo is a plain bool defaulting to false, whereas the other sw flags here are
        /// bool? and start as null.
        /// </summary>
        private bool swcodicetipo;
        private bool? swobsoleto;
        private string colore;
        /// <summary>
        /// ordine is int? here, wider than the short? Ordine in Risorse.
        /// </summary>
        private int? ordine;
        private short? numerolettimin;
        private short? numerolettimax;
        private short? alertdisponibilita;
        private string descrizionedettagliata;
        /// <summary>
        /// idctrhoteltipologie is a non-nullable int, so an unset value reads 0, while idctrhotel
        /// beside it is int? and reads null.
        /// </summary>
        private int idctrhoteltipologie;
        public int Id { get => id; set { id = value; this.OnPropertyChanged("Id"); }}
        public string Tipo { get => tipo; set { tipo = value; this.OnPropertyChanged("Tipo"); }}
        public string Codice { get => codice; set { codice = value; this.OnPropertyChanged("Codice"); }}
        public string Descrizione { get => descrizione; set { descrizione = value; this.OnPropertyChanged("Descrizione"); }}
        public short? NumeroLetti { get => numeroletti; set { numeroletti = value; this.OnPropertyChanged("NumeroLetti"); }}
        public bool? swOverbooking { get => swoverbooking; set { swoverbooking = value; this.OnPropertyChanged("swOverbooking"); }}
        public int? IdServizi { get => idservizi; set { idservizi = value; this.OnPropertyChanged("IdServizi"); }}
        public int? IdCtrHotel { get => idctrhotel; set { idctrhotel = value; this.OnPropertyChanged("IdCtrHotel"); }}
        public bool? swStampaLibroScarico { get => swstampalibroscarico; set { swstampalibroscarico = value; this.OnPropertyChanged("swStampaLibroScarico"); }}
        public bool swCodiceTipo { get => swcodicetipo; set { swcodicetipo = value; this.OnPropertyChanged("swCodiceTipo"); }}
        public bool? swObsoleto { get => swobsoleto; set { swobsoleto = value; this.OnPropertyChanged("swObsoleto"); }}
        public string Colore { get => colore; set { colore = value; this.OnPropertyChanged("Colore"); }}
        public int? Ordine { get => ordine; set { ordine = value; this.OnPropertyChanged("Ordine"); }}
        public short? NumeroLettiMin { get => numerolettimin; set { numerolettimin = value; this.OnPropertyChanged("NumeroLettiMin"); }}
        public short? NumeroLettiMax { get => numerolettimax; set { numerolettimax = value; this.OnPropertyChanged("NumeroLettiMax"); }}
        public short? AlertDisponibilita { get => alertdisponibilita; set { alertdisponibilita = value; this.OnPropertyChanged("AlertDisponibilita"); }}
        public string DescrizioneDettagliata { get => descrizionedettagliata; set { descrizionedettagliata = value; this.OnPropertyChanged("DescrizioneDettagliata"); }}
        public int IdCtrHotelTipologie { get => idctrhoteltipologie; set { idctrhoteltipologie = value; this.OnPropertyChanged("IdCtrHotelTipologie"); }}

        public Tipologierisorse()
        {
        }
    }
}
