/*
 * Places one pay item number in a selection at a given Progressivo position, as four non-nullable
 * numbers that read 0 until set; nothing here stops the same IdVoce from being listed twice in one
 * selection.
 */
using Libreria;
using System;

namespace CalcoloCedolini.Model
{
    public class Vocipagaselezionivoci : ZENRELORModel
    {
        private Int32 id;
        private Int32 idselezione;
        private Int16 progressivo;
        private Int32 idvoce;

        public Int32 Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        public Int32 IdSelezione
        {
            get { return idselezione; }
            set { idselezione = value; OnPropertyChanged("IdSelezione"); }
        }

        public Int16 Progressivo
        {
            get { return progressivo; }
            set { progressivo = value; OnPropertyChanged("Progressivo"); }
        }

        public Int32 IdVoce
        {
            get { return idvoce; }
            set { idvoce = value; OnPropertyChanged("IdVoce"); }
        }
    }

}
