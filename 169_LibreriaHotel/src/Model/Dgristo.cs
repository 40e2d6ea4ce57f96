/*
 * Holds one record of nullable settings: three charge codes, a component booking id, a
 * midnight-closing flag, and numbers named for the bill's row count, margins, quantity, value and
 * amount positions, and description length. Each property stores its value and calls
 * OnPropertyChanged with its own name. None of them validates, converts or derives anything. There
 * is no constructor, so on a new instance Id is 0 and every other property is null.
 */
using System;

namespace LibreriaHotel.Model
{
    public class Dgristo : Libreria.ZENRELORModel
    {
        private int id;
        /// <summary>
        /// The three charge codes are independent nullable ints. Null means no value was set, and
        /// nothing here prevents two of them from holding the same code.
        /// </summary>
        private Nullable<int> codiceaddebitocoperto;
        private Nullable<int> codiceaddebitoservizio;
        private Nullable<int> codiceaddebito;
        /// <summary>
        /// The Conto* fields are plain numbers with no unit or range enforced here; a zero or
        /// negative value is stored as given.
        /// </summary>
        private Nullable<int> contonumerorighe;
        private Nullable<int> contomarginesuperiore;
        private Nullable<int> contomarginesinistro;
        private Nullable<int> contomarginedestro;
        private Nullable<int> idprenotazionicomponente;
        /// <summary>
        /// A nullable flag with three states. It stays null until set and does not default to
        /// false.
        /// </summary>
        private Nullable<bool> swchiusuramezzanotte;
        private Nullable<int> contonumerocaratteridescrizione;
        private Nullable<int> contomarginequantita;
        private Nullable<int> contomarginedescrizione;
        private Nullable<int> contomarginevalore;
        private Nullable<int> contomargineimporto;












        /// <summary>
        /// Starts at 0 because no constructor or initializer assigns it.
        /// </summary>
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        public Nullable<int> CodiceAddebitoCoperto
        {
            get { return codiceaddebitocoperto; }
            set { codiceaddebitocoperto = value; OnPropertyChanged("CodiceAddebitoCoperto"); }
        }

        public Nullable<int> CodiceAddebitoServizio
        {
            get { return codiceaddebitoservizio; }
            set { codiceaddebitoservizio = value; OnPropertyChanged("CodiceAddebitoServizio"); }
        }

        public Nullable<int> CodiceAddebito
        {
            get { return codiceaddebito; }
            set { codiceaddebito = value; OnPropertyChanged("CodiceAddebito"); }
        }

        public Nullable<int> ContoNumeroRighe
        {
            get { return contonumerorighe; }
            set { contonumerorighe = value; OnPropertyChanged("ContoNumeroRighe"); }
        }

        public Nullable<int> ContoMargineSuperiore
        {
            get { return contomarginesuperiore; }
            set { contomarginesuperiore = value; OnPropertyChanged("ContoMargineSuperiore"); }
        }

        public Nullable<int> ContoMargineSinistro
        {
            get { return contomarginesinistro; }
            set { contomarginesinistro = value; OnPropertyChanged("ContoMargineSinistro"); }
        }

        public Nullable<int> ContoMargineDestro
        {
            get { return contomarginedestro; }
            set { contomarginedestro = value; OnPropertyChanged("ContoMargineDestro"); }
        }

        /// <summary>
        /// Only stores the id; no booking record is loaded or checked against it here.
        /// </summary>
        public Nullable<int> IdPrenotazioniComponente
        {
            get { return idprenotazionicomponente; }
            set { idprenotazionicomponente = value; OnPropertyChanged("IdPrenotazioniComponente"); }
        }

        public Nullable<bool> swChiusuraMezzanotte
        {
            get { return swchiusuramezzanotte; }
            set { swchiusuramezzanotte = value; OnPropertyChanged("swChiusuraMezzanotte"); }
        }

        /// <summary>
        /// Stored as given; nothing in this class shortens any text to this length.
        /// </summary>
        public Nullable<int> ContoNumeroCaratteriDescrizione
        {
            get { return contonumerocaratteridescrizione; }
            set { contonumerocaratteridescrizione = value; OnPropertyChanged("ContoNumeroCaratteriDescrizione"); }
        }

        public Nullable<int> ContoMargineQuantita
        {
            get { return contomarginequantita; }
            set { contomarginequantita = value; OnPropertyChanged("ContoMargineQuantita"); }
        }

        public Nullable<int> ContoMargineDescrizione
        {
            get { return contomarginedescrizione; }
            set { contomarginedescrizione = value; OnPropertyChanged("ContoMargineDescrizione"); }
        }

        public Nullable<int> ContoMargineValore
        {
            get { return contomarginevalore; }
            set { contomarginevalore = value; OnPropertyChanged("ContoMargineValore"); }
        }

        public Nullable<int> ContoMargineImporto
        {
            get { return contomargineimporto; }
            set { contomargineimporto = value; OnPropertyChanged("ContoMargineImporto"); }
        }










    }
}
