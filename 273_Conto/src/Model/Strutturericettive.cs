/*
 * Data-bound record for an accommodation structure: its description, type, category, company and
 * activity links, registered town and province, and several codes used for reporting, tourist tax
 * VAT and receipt printing. Every setter writes its private field and then calls OnPropertyChanged
 * with the matching property name, so the UI follows each assignment. The string fields stay null
 * until they are set.
 */
using LibreriaMath = Libreria.FunzioniMatematiche;
using LibreriaStringhe = Libreria.FunzioniStringhe;
using LibreriaDate = Libreria.FunzioniDate;
using Libreria;

namespace Conto.Model
{
    public class Strutturericettive : ZENRELORModel
    {
        int id;
        string descrizione;
        string tipoesercizio;
        string categoria;
        /// <summary>
        /// IdAzienda and IdAttivita are nullable, while CodiceAzienda and CodiceAttivita are plain
        /// ints. An unset link therefore reads as null, but an unset code reads as 0.
        /// </summary>
        short? idazienda;
        int? idattivita;
        string comunesede;
        int codiceazienda;
        int codiceattivita;
        string provinciasede;
        string codiceinvioistat;
        string codiceivatassasoggiorno;
        string tipostampacorrispettivi;

        public int Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }
        public string Descrizione { get { return descrizione; } set { descrizione = value; OnPropertyChanged("Descrizione"); } }
        public string TipoEsercizio { get { return tipoesercizio; } set { tipoesercizio = value; OnPropertyChanged("TipoEsercizio"); } }
        public string Categoria { get { return categoria; } set { categoria = value; OnPropertyChanged("Categoria"); } }
        public short? IdAzienda { get { return idazienda; } set { idazienda = value; OnPropertyChanged("IdAzienda"); } }
        public int? IdAttivita { get { return idattivita; } set { idattivita = value; OnPropertyChanged("IdAttivita"); } }
        public string ComuneSede { get { return comunesede; } set { comunesede = value; OnPropertyChanged("ComuneSede"); } }
        /// <summary>
        /// Since this is a non-nullable int, "no code" cannot be told apart from a real code of 0.
        /// </summary>
        public int CodiceAzienda { get { return codiceazienda; } set { codiceazienda = value; OnPropertyChanged("CodiceAzienda"); } }
        public int CodiceAttivita { get { return codiceattivita; } set { codiceattivita = value; OnPropertyChanged("CodiceAttivita"); } }
        public string ProvinciaSede { get { return provinciasede; } set { provinciasede = value; OnPropertyChanged("ProvinciaSede"); } }
        public string CodiceInvioIstat { get { return codiceinvioistat; } set { codiceinvioistat = value; OnPropertyChanged("CodiceInvioIstat"); } }
        public string CodiceIvaTassaSoggiorno { get { return codiceivatassasoggiorno; } set { codiceivatassasoggiorno = value; OnPropertyChanged("CodiceIvaTassaSoggiorno"); } }
        public string TipoStampaCorrispettivi { get { return tipostampacorrispettivi; } set { tipostampacorrispettivi = value; OnPropertyChanged("TipoStampaCorrispettivi"); } }

    }
}
