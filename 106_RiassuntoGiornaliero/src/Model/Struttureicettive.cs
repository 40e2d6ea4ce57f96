/*
 * Strutturericettive is a structure record with notifying setters for its description, category,
 * company and activity links, municipality, province and CodiceInvioIstat. Risorse is a plain
 * resource row with no notification, carrying its own structure id, type id, code and ordering
 * fields. Neither class validates values, and nothing links a Risorse to a Strutturericettive
 * object.
 */
using Libreria;
using System;

namespace RiassuntoGiornaliero.Model
{
    public class Strutturericettive: ZENRELORModel
    {
        private int id;
        private string descrizione;
        private string tipoesercizio;
        private string categoria;
        /// <summary>
        /// IdAzienda and IdAttivita are nullable, while CodiceAzienda and CodiceAttivita are plain
        /// ints that default to 0; the two pairs are stored independently.
        /// </summary>
        private Nullable<short> idazienda;
        private Nullable<int> idattivita;
        private string comunesede;
        private int codiceazienda;
        private int codiceattivita;
        private string provinciasede;
        private string codiceinvioistat;
        public int Id { get { return this.id; } set { this.id = value; OnPropertyChanged("Id"); } }
        public string Descrizione { get { return this.descrizione; } set { this.descrizione = value; OnPropertyChanged("Descrizione"); } }
        public string TipoEsercizio { get { return this.tipoesercizio; } set { this.tipoesercizio = value; OnPropertyChanged("TipoEsercizio"); } }
        public string Categoria { get { return this.categoria; } set { this.categoria = value; OnPropertyChanged("Categoria"); } }
        public Nullable<short> IdAzienda { get { return this.idazienda; } set { this.idazienda = value; OnPropertyChanged("IdAzienda"); } }
        public Nullable<int> IdAttivita { get { return this.idattivita; } set { this.idattivita = value; OnPropertyChanged("IdAttivita"); } }
        public string ComuneSede { get { return this.comunesede; } set { this.comunesede = value; OnPropertyChanged("ComuneSede"); } }
        public int CodiceAzienda { get { return this.codiceazienda; } set { this.codiceazienda = value; OnPropertyChanged("CodiceAzienda"); } }
        public int CodiceAttivita { get { return this.codiceattivita; } set { this.codiceattivita = value; OnPropertyChanged("CodiceAttivita"); } }
        public string ProvinciaSede { get { return this.provinciasede; } set { this.provinciasede = value; OnPropertyChanged("ProvinciaSede"); } }
        public string CodiceInvioIstat { get { return this.codiceinvioistat; } set { this.codiceinvioistat = value; OnPropertyChanged("CodiceInvioIstat"); } }
    }

    public class Risorse
    {
        public int Id { get; set; }

        public int IdStrutturaRicettiva { get; set; }

        public int IdTipologieRisorse { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        /// <summary>
        /// The nullable byte, short and bool fields keep null apart from 0 or false, so an unset
        /// Ordine or swObsoleto can be told from a set one.
        /// </summary>
        public byte? Raggruppamento { get; set; }
        public short? Ordine { get; set; }
        public short? QuantitaMassima { get; set; }
        public bool? swEsterna { get; set; }
        public byte? GiorniFornitura { get; set; }
        public bool? swObsoleto { get; set; }
    }
}
