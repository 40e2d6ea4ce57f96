/*
 * Models a hotel menu print job as three linked classes. MenuHotel holds the job settings, the
 * list of dishes and four blocks of numbered text rows; each PiattoMenu in ListaPiatti holds a
 * dish's code and texts plus its own list of Traduzione; each Traduzione carries one text tagged
 * with nation and language codes. Containment runs one way, and no child keeps a reference back to
 * its parent. No code in these classes fills the RigoLingua rows from the dishes or translations;
 * they are only set from outside. Both collection-owning classes create their lists in the
 * constructor, so the lists are not null after construction unless a caller assigns null.
 */
using Libreria;
using System;
using System.Collections.ObjectModel;

namespace LibreriaModelStampe.Model
{
    /// <summary>
    /// Print model for a hotel menu in up to four languages; each language has bridator own block of
    /// sixty fixed text rows.
    /// </summary>
    public class MenuHotel : ZENRELORModel
    {
        /// <summary>
        /// Backing field for swFinestra; the constructor never sets it, so a new menu starts with
        /// false.
        /// </summary>
        bool swfinestra;
        /// <summary>
        /// Like every backing-field property in this file, the setter stores the value and then
        /// calls OnPropertyChanged with the property name as a literal string. There is no check
        /// for an unchanged value, so assigning the same value still notifies. The compiler does
        /// not check the literal, so renaming the property means renaming the string too.
        /// </summary>
        public bool swFinestra { get => swfinestra; set { swfinestra = value; OnPropertyChanged("swFinestra"); } }

        string modulostampa;
        /// <summary>
        /// ModuloStampa has no default, so it stays null until a caller assigns it; nothing here
        /// checks its value.
        /// </summary>
        public string ModuloStampa { get => modulostampa; set { modulostampa = value; OnPropertyChanged("ModuloStampa"); } }

        DateTime datastampa;
        /// <summary>
        /// The constructor sets this to DateTime.Today, the local date with time 00:00, so a new
        /// menu carries the day it was created unless overwritten.
        /// </summary>
        public DateTime DataStampa { get => datastampa; set { datastampa = value; OnPropertyChanged("DataStampa"); } }

        int numerocopie;
        /// <summary>
        /// Starts at 1 from the constructor rather than the int default of 0; the setter accepts
        /// zero or negative values without complaint.
        /// </summary>
        public int NumeroCopie { get => numerocopie; set { numerocopie = value; OnPropertyChanged("NumeroCopie"); } }

        string codicelingua;
        /// <summary>
        /// A single language code for the whole menu; nothing in these classes compares it with the
        /// CodiceLingua of a Traduzione.
        /// </summary>
        public string CodiceLingua { get => codicelingua; set { codicelingua = value; OnPropertyChanged("CodiceLingua"); } }

        ObservableCollection<PiattoMenu> listapiatti;
        /// <summary>
        /// The setter only notifies when the whole collection is replaced. Adding or removing
        /// dishes on the existing collection raises ObservableCollection's own CollectionChanged
        /// event and does not call OnPropertyChanged here.
        /// </summary>
        public ObservableCollection<PiattoMenu> ListaPiatti { get => listapiatti; set { listapiatti = value; OnPropertyChanged("ListaPiatti"); } }

        #region Righe di lingua 1

        /// <summary>
        /// Row properties are named RigoLingua plus the block digit and a two-digit row number:
        /// RigoLingua101 is block 1 row 1, and RigoLingua237 is block 2 row 37. They are
        /// auto-properties, so unlike the properties above they call no OnPropertyChanged and a
        /// change is not announced by this class; each starts as null.
        /// </summary>
        public string RigoLingua101 { get; set; }
        public string RigoLingua102 { get; set; }
        public string RigoLingua103 { get; set; }
        public string RigoLingua104 { get; set; }
        public string RigoLingua105 { get; set; }
        public string RigoLingua106 { get; set; }
        public string RigoLingua107 { get; set; }
        public string RigoLingua108 { get; set; }
        public string RigoLingua109 { get; set; }
        public string RigoLingua110 { get; set; }
        public string RigoLingua111 { get; set; }
        public string RigoLingua112 { get; set; }
        public string RigoLingua113 { get; set; }
        public string RigoLingua114 { get; set; }
        public string RigoLingua115 { get; set; }
        public string RigoLingua116 { get; set; }
        public string RigoLingua117 { get; set; }
        public string RigoLingua118 { get; set; }
        public string RigoLingua119 { get; set; }
        public string RigoLingua120 { get; set; }
        public string RigoLingua121 { get; set; }
        public string RigoLingua122 { get; set; }
        public string RigoLingua123 { get; set; }
        public string RigoLingua124 { get; set; }
        public string RigoLingua125 { get; set; }
        public string RigoLingua126 { get; set; }
        public string RigoLingua127 { get; set; }
        public string RigoLingua128 { get; set; }
        public string RigoLingua129 { get; set; }
        public string RigoLingua130 { get; set; }
        public string RigoLingua131 { get; set; }
        public string RigoLingua132 { get; set; }
        public string RigoLingua133 { get; set; }
        public string RigoLingua134 { get; set; }
        public string RigoLingua135 { get; set; }
        public string RigoLingua136 { get; set; }
        public string RigoLingua137 { get; set; }
        public string RigoLingua138 { get; set; }
        public string RigoLingua139 { get; set; }
        public string RigoLingua140 { get; set; }
        public string RigoLingua141 { get; set; }
        public string RigoLingua142 { get; set; }
        public string RigoLingua143 { get; set; }
        public string RigoLingua144 { get; set; }
        public string RigoLingua145 { get; set; }
        public string RigoLingua146 { get; set; }
        public string RigoLingua147 { get; set; }
        public string RigoLingua148 { get; set; }
        public string RigoLingua149 { get; set; }
        public string RigoLingua150 { get; set; }
        public string RigoLingua151 { get; set; }
        public string RigoLingua152 { get; set; }
        public string RigoLingua153 { get; set; }
        public string RigoLingua154 { get; set; }
        public string RigoLingua155 { get; set; }
        public string RigoLingua156 { get; set; }
        public string RigoLingua157 { get; set; }
        public string RigoLingua158 { get; set; }
        public string RigoLingua159 { get; set; }
        /// <summary>
        /// Last row of block 1. A name built from block 1 and row 7 must read RigoLingua107, with
        /// the row padded to two digits and kept within 1 to 60; there is no RigoLingua100 or
        /// RigoLingua161.
        /// </summary>
        public string RigoLingua160 { get; set; }

        #endregion

        #region Righe di lingua 2

        /// <summary>
        /// Block 2 repeats rows 01 to 60 under the prefix RigoLingua2. Rows of different blocks are
        /// independent properties, so filling block 1 neither fills nor clears block 2.
        /// </summary>
        public string RigoLingua201 { get; set; }
        public string RigoLingua202 { get; set; }
        public string RigoLingua203 { get; set; }
        public string RigoLingua204 { get; set; }
        public string RigoLingua205 { get; set; }
        public string RigoLingua206 { get; set; }
        public string RigoLingua207 { get; set; }
        public string RigoLingua208 { get; set; }
        public string RigoLingua209 { get; set; }
        public string RigoLingua210 { get; set; }
        public string RigoLingua211 { get; set; }
        public string RigoLingua212 { get; set; }
        public string RigoLingua213 { get; set; }
        public string RigoLingua214 { get; set; }
        public string RigoLingua215 { get; set; }
        public string RigoLingua216 { get; set; }
        public string RigoLingua217 { get; set; }
        public string RigoLingua218 { get; set; }
        public string RigoLingua219 { get; set; }
        public string RigoLingua220 { get; set; }
        public string RigoLingua221 { get; set; }
        public string RigoLingua222 { get; set; }
        public string RigoLingua223 { get; set; }
        public string RigoLingua224 { get; set; }
        public string RigoLingua225 { get; set; }
        public string RigoLingua226 { get; set; }
        public string RigoLingua227 { get; set; }
        public string RigoLingua228 { get; set; }
        public string RigoLingua229 { get; set; }
        public string RigoLingua230 { get; set; }
        public string RigoLingua231 { get; set; }
        public string RigoLingua232 { get; set; }
        public string RigoLingua233 { get; set; }
        public string RigoLingua234 { get; set; }
        public string RigoLingua235 { get; set; }
        public string RigoLingua236 { get; set; }
        public string RigoLingua237 { get; set; }
        public string RigoLingua238 { get; set; }
        public string RigoLingua239 { get; set; }
        public string RigoLingua240 { get; set; }
        public string RigoLingua241 { get; set; }
        public string RigoLingua242 { get; set; }
        public string RigoLingua243 { get; set; }
        public string RigoLingua244 { get; set; }
        public string RigoLingua245 { get; set; }
        public string RigoLingua246 { get; set; }
        public string RigoLingua247 { get; set; }
        public string RigoLingua248 { get; set; }
        public string RigoLingua249 { get; set; }
        public string RigoLingua250 { get; set; }
        public string RigoLingua251 { get; set; }
        public string RigoLingua252 { get; set; }
        public string RigoLingua253 { get; set; }
        public string RigoLingua254 { get; set; }
        public string RigoLingua255 { get; set; }
        public string RigoLingua256 { get; set; }
        public string RigoLingua257 { get; set; }
        public string RigoLingua258 { get; set; }
        public string RigoLingua259 { get; set; }
        public string RigoLingua260 { get; set; }

        #endregion

        #region Righe di lingua 3

        /// <summary>
        /// Block 3 runs from RigoLingua301 to RigoLingua360. A block that is never assigned keeps
        /// all its rows null, and nothing here marks it as unused in any other way.
        /// </summary>
        public string RigoLingua301 { get; set; }
        public string RigoLingua302 { get; set; }
        public string RigoLingua303 { get; set; }
        public string RigoLingua304 { get; set; }
        public string RigoLingua305 { get; set; }
        public string RigoLingua306 { get; set; }
        public string RigoLingua307 { get; set; }
        public string RigoLingua308 { get; set; }
        public string RigoLingua309 { get; set; }
        public string RigoLingua310 { get; set; }
        public string RigoLingua311 { get; set; }
        public string RigoLingua312 { get; set; }
        public string RigoLingua313 { get; set; }
        public string RigoLingua314 { get; set; }
        public string RigoLingua315 { get; set; }
        public string RigoLingua316 { get; set; }
        public string RigoLingua317 { get; set; }
        public string RigoLingua318 { get; set; }
        public string RigoLingua319 { get; set; }
        public string RigoLingua320 { get; set; }
        public string RigoLingua321 { get; set; }
        public string RigoLingua322 { get; set; }
        public string RigoLingua323 { get; set; }
        public string RigoLingua324 { get; set; }
        public string RigoLingua325 { get; set; }
        public string RigoLingua326 { get; set; }
        public string RigoLingua327 { get; set; }
        public string RigoLingua328 { get; set; }
        public string RigoLingua329 { get; set; }
        public string RigoLingua330 { get; set; }
        public string RigoLingua331 { get; set; }
        public string RigoLingua332 { get; set; }
        public string RigoLingua333 { get; set; }
        public string RigoLingua334 { get; set; }
        public string RigoLingua335 { get; set; }
        public string RigoLingua336 { get; set; }
        public string RigoLingua337 { get; set; }
        public string RigoLingua338 { get; set; }
        public string RigoLingua339 { get; set; }
        public string RigoLingua340 { get; set; }
        public string RigoLingua341 { get; set; }
        public string RigoLingua342 { get; set; }
        public string RigoLingua343 { get; set; }
        public string RigoLingua344 { get; set; }
        public string RigoLingua345 { get; set; }
        public string RigoLingua346 { get; set; }
        public string RigoLingua347 { get; set; }
        public string RigoLingua348 { get; set; }
        public string RigoLingua349 { get; set; }
        public string RigoLingua350 { get; set; }
        public string RigoLingua351 { get; set; }
        public string RigoLingua352 { get; set; }
        public string RigoLingua353 { get; set; }
        public string RigoLingua354 { get; set; }
        public string RigoLingua355 { get; set; }
        public string RigoLingua356 { get; set; }
        public string RigoLingua357 { get; set; }
        public string RigoLingua358 { get; set; }
        public string RigoLingua359 { get; set; }
        public string RigoLingua360 { get; set; }

        #endregion

        #region Righe di lingua 4

        /// <summary>
        /// Block 4 is the last one; there is no fifth block, so this class has nowhere to hold rows
        /// for a further language.
        /// </summary>
        public string RigoLingua401 { get; set; }
        public string RigoLingua402 { get; set; }
        public string RigoLingua403 { get; set; }
        public string RigoLingua404 { get; set; }
        public string RigoLingua405 { get; set; }
        public string RigoLingua406 { get; set; }
        public string RigoLingua407 { get; set; }
        public string RigoLingua408 { get; set; }
        public string RigoLingua409 { get; set; }
        public string RigoLingua410 { get; set; }
        public string RigoLingua411 { get; set; }
        public string RigoLingua412 { get; set; }
        public string RigoLingua413 { get; set; }
        public string RigoLingua414 { get; set; }
        public string RigoLingua415 { get; set; }
        public string RigoLingua416 { get; set; }
        public string RigoLingua417 { get; set; }
        public string RigoLingua418 { get; set; }
        public string RigoLingua419 { get; set; }
        public string RigoLingua420 { get; set; }
        public string RigoLingua421 { get; set; }
        public string RigoLingua422 { get; set; }
        public string RigoLingua423 { get; set; }
        public string RigoLingua424 { get; set; }
        public string RigoLingua425 { get; set; }
        public string RigoLingua426 { get; set; }
        public string RigoLingua427 { get; set; }
        public string RigoLingua428 { get; set; }
        public string RigoLingua429 { get; set; }
        public string RigoLingua430 { get; set; }
        public string RigoLingua431 { get; set; }
        public string RigoLingua432 { get; set; }
        public string RigoLingua433 { get; set; }
        public string RigoLingua434 { get; set; }
        public string RigoLingua435 { get; set; }
        public string RigoLingua436 { get; set; }
        public string RigoLingua437 { get; set; }
        public string RigoLingua438 { get; set; }
        public string RigoLingua439 { get; set; }
        public string RigoLingua440 { get; set; }
        public string RigoLingua441 { get; set; }
        public string RigoLingua442 { get; set; }
        public string RigoLingua443 { get; set; }
        public string RigoLingua444 { get; set; }
        public string RigoLingua445 { get; set; }
        public string RigoLingua446 { get; set; }
        public string RigoLingua447 { get; set; }
        public string RigoLingua448 { get; set; }
        public string RigoLingua449 { get; set; }
        public string RigoLingua450 { get; set; }
        public string RigoLingua451 { get; set; }
        public string RigoLingua452 { get; set; }
        public string RigoLingua453 { get; set; }
        public string RigoLingua454 { get; set; }
        public string RigoLingua455 { get; set; }
        public string RigoLingua456 { get; set; }
        public string RigoLingua457 { get; set; }
        public string RigoLingua458 { get; set; }
        public string RigoLingua459 { get; set; }
        public string RigoLingua460 { get; set; }

        #endregion

        /// <summary>
        /// Sets the defaults a new menu starts with: an empty dish list, one copy and today's date.
        /// swFinestra stays false, ModuloStampa and CodiceLingua stay null, and all 240 rows stay
        /// null.
        /// </summary>
        public MenuHotel()
        {
            // Assigned through the property, so OnPropertyChanged already fires during
            // construction. The list is created here so that callers can add dishes without a null
            // check.
            ListaPiatti = new ObservableCollection<PiattoMenu>();
            NumeroCopie = 1;
            DataStampa = DateTime.Today;
        }
    }

    /// <summary>
    /// One dish on the menu, with bridator descriptions and bridator translations into other languages.
    /// </summary>
    public class PiattoMenu : ZENRELORModel
    {
        string codice;
        /// <summary>
        /// Codice, Descrizione and DescrizioneAggiuntiva follow the same store-then-notify setter
        /// pattern as MenuHotel and start null. Nothing checks that Codice is unique within
        /// ListaPiatti, so two dishes may share a code.
        /// </summary>
        public string Codice { get => codice; set { codice = value; OnPropertyChanged("Codice"); } }

        string descrizione;
        public string Descrizione { get => descrizione; set { descrizione = value; OnPropertyChanged("Descrizione"); } }

        string descrizioneaggiuntiva;
        public string DescrizioneAggiuntiva { get => descrizioneaggiuntiva; set { descrizioneaggiuntiva = value; OnPropertyChanged("DescrizioneAggiuntiva"); } }

        ObservableCollection<Traduzione> listatraduzioni;
        /// <summary>
        /// Holds this dish's translations. Replacing the collection notifies through
        /// OnPropertyChanged, while adding to it only raises the collection's own
        /// CollectionChanged. Nothing here prevents two entries with the same language code.
        /// </summary>
        public ObservableCollection<Traduzione> ListaTraduzioni { get => listatraduzioni; set { listatraduzioni = value; OnPropertyChanged("ListaTraduzioni"); } }

        public PiattoMenu()
        {
            // Created here so that every new dish has an empty, not null, translation list.
            ListaTraduzioni = new ObservableCollection<Traduzione>();
        }
    }

    /// <summary>
    /// One text entry for a dish. It has no constructor, so every property, IdVoce included, starts
    /// null, and it keeps no reference to the PiattoMenu that holds it.
    /// </summary>
    public class Traduzione : ZENRELORModel
    {
        string codicenazione;
        /// <summary>
        /// CodiceNazione and CodiceLingua are separate strings, and no code here keeps them
        /// consistent with each other.
        /// </summary>
        public string CodiceNazione { get => codicenazione; set { codicenazione = value; OnPropertyChanged("CodiceNazione"); } }

        string descrizione;
        public string Descrizione { get => descrizione; set { descrizione = value; OnPropertyChanged("Descrizione"); } }

        string descrizioneaggiuntiva;
        public string DescrizioneAggiuntiva { get => descrizioneaggiuntiva; set { descrizioneaggiuntiva = value; OnPropertyChanged("DescrizioneAggiuntiva"); } }

        string tipo;
        /// <summary>
        /// Tipo is a free string with no validation or fixed set of values here.
        /// </summary>
        public string Tipo { get => tipo; set { tipo = value; OnPropertyChanged("Tipo"); } }


        string codicelingua;
        public string CodiceLingua { get => codicelingua; set { codicelingua = value; OnPropertyChanged("CodiceLingua"); } }

        int? idvoce;
        /// <summary>
        /// IdVoce is nullable, so null means no id has been set, which is distinct from 0.
        /// </summary>
        public int? IdVoce { get => idvoce; set { idvoce = value; OnPropertyChanged("IdVoce"); } }
    }
}
