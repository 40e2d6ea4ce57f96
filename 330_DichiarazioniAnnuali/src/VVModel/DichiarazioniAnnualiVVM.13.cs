/*
 * Writes two sections of an annual-return telematic file for one company, each read from the data
 * provider by company Id and AnnoRedditi. FileTelematicoSY fetches a single SY object and starts
 * it with an "I" header at module 1. It then emits a fixed grid of row and column fields, whose
 * layout depends on whether AnnoRedditi is before 2015, and writes them as one record.
 * FileTelematicoSS2013 fetches a collection of SS entries and, for each one in IdEstinto order,
 * starts a "J" header, emits its fields and writes a record, so the file gets one record per
 * entry. Both methods keep the same call order: intestarigo, then the infofloppy calls, then
 * scrivirecord with the shared recorddati member and the caller's StreamWriter, which neither
 * method opens or closes.
 */
using Controlli;
using DichiarazioniAnnuali.DataAccess;
using DichiarazioniAnnuali.Model;
using System.Linq;
using System.Collections.ObjectModel;
using Libreria;
using System.Windows.Controls;
using GestioneAnagrafica.Model;
using System.Windows;
using System.IO;
using System.Security.Cryptography;
using LibreriaPDF;
using LibreriaPaghe;
using Libreria.Impostazioni.Reucci;
using used_Impostazioni = Libreria.Impostazioni.Reucci.used_Impostazioni;
using System.Security;
using static Controlli.TabellaStringhe;
using System.ComponentModel.Design;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel 
	{
		/// <summary>
		/// Emits the SY section for one company into file770 as a single record. Every call here
		/// uses module number 1, and every field call passes the section code "SY" and the
		/// company's fiscal code, followed by row, column, type code and value.
		/// </summary>
		private void FileTelematicoSY(Aziende azienda, StreamWriter file770)
        {
			// The lookup is keyed by the company Id and the AnnoRedditi member, so the same
			// company can yield different SY data for different years.
			Quadrosy quadrosy = provider.GetQuadroSY(azienda.Id, AnnoRedditi);

			// A null result means there is no SY data for that year: no header, no fields and no
			// record are produced, and this method writes nothing to file770.
			if (quadrosy != null)
            {
				// The header call comes before any field call, and scrivirecord comes after all of
				// them. This order holds in both year branches below.
				intestarigo("I", azienda.CodiceFiscale, 1);
				// AnnoRedditi picks the row layout. Each property that is written keeps its column
				// and type code in both branches; only its row changes. Before 2015 the row passed
				// equals the row in the property suffix. From 2015 the block read from SY007 to
				// SY011 is written first, at rows 2 to 6, and the block from SY002 to SY006
				// follows at rows 7 to 11. Year 2014 takes this branch and 2015 takes the else
				// branch.
				if (AnnoRedditi < 2015)
				{
					// Rows 2 to 6 have five fields each: two CF fields, two VP fields and one CB
					// field. Each field is addressed by bridator row and column, and the property
					// suffix encodes them. For example, SY004003 is row 4, field 3.
					infofloppy("SY", azienda.CodiceFiscale, 1, 2, 1, "CF", quadrosy.SY002001);
					// Fields go in ascending column order within a row, and rows go in ascending
					// order. Columns 1 and 2 of rows 2 to 6 both carry the "CF" type code.
					infofloppy("SY", azienda.CodiceFiscale, 1, 2, 2, "CF", quadrosy.SY002002);
					infofloppy("SY", azienda.CodiceFiscale, 1, 2, 3, "VP", quadrosy.SY002003);
					infofloppy("SY", azienda.CodiceFiscale, 1, 2, 4, "VP", quadrosy.SY002004);
					infofloppy("SY", azienda.CodiceFiscale, 1, 2, 5, "CB", quadrosy.SY002005);

					infofloppy("SY", azienda.CodiceFiscale, 1, 3, 1, "CF", quadrosy.SY003001);
					infofloppy("SY", azienda.CodiceFiscale, 1, 3, 2, "CF", quadrosy.SY003002);
					infofloppy("SY", azienda.CodiceFiscale, 1, 3, 3, "VP", quadrosy.SY003003);
					infofloppy("SY", azienda.CodiceFiscale, 1, 3, 4, "VP", quadrosy.SY003004);
					infofloppy("SY", azienda.CodiceFiscale, 1, 3, 5, "CB", quadrosy.SY003005);

					infofloppy("SY", azienda.CodiceFiscale, 1, 4, 1, "CF", quadrosy.SY004001);
					infofloppy("SY", azienda.CodiceFiscale, 1, 4, 2, "CF", quadrosy.SY004002);
					infofloppy("SY", azienda.CodiceFiscale, 1, 4, 3, "VP", quadrosy.SY004003);
					infofloppy("SY", azienda.CodiceFiscale, 1, 4, 4, "VP", quadrosy.SY004004);
					infofloppy("SY", azienda.CodiceFiscale, 1, 4, 5, "CB", quadrosy.SY004005);

					infofloppy("SY", azienda.CodiceFiscale, 1, 5, 1, "CF", quadrosy.SY005001);
					infofloppy("SY", azienda.CodiceFiscale, 1, 5, 2, "CF", quadrosy.SY005002);
					infofloppy("SY", azienda.CodiceFiscale, 1, 5, 3, "VP", quadrosy.SY005003);
					infofloppy("SY", azienda.CodiceFiscale, 1, 5, 4, "VP", quadrosy.SY005004);
					infofloppy("SY", azienda.CodiceFiscale, 1, 5, 5, "CB", quadrosy.SY005005);

					infofloppy("SY", azienda.CodiceFiscale, 1, 6, 1, "CF", quadrosy.SY006001);
					infofloppy("SY", azienda.CodiceFiscale, 1, 6, 2, "CF", quadrosy.SY006002);
					infofloppy("SY", azienda.CodiceFiscale, 1, 6, 3, "VP", quadrosy.SY006003);
					infofloppy("SY", azienda.CodiceFiscale, 1, 6, 4, "VP", quadrosy.SY006004);
					infofloppy("SY", azienda.CodiceFiscale, 1, 6, 5, "CB", quadrosy.SY006005);

					// Rows 7 to 11 use eleven columns: a "CF" field at column 1, then "VP" at
					// every even column and "NP" at every odd column from 3 to 11. For example,
					// SY007006 goes to row 7, column 6 as "VP", and SY007007 goes to column 7 as
					// "NP".
					infofloppy("SY", azienda.CodiceFiscale, 1, 7, 1, "CF", quadrosy.SY007001);
					infofloppy("SY", azienda.CodiceFiscale, 1, 7, 2, "VP", quadrosy.SY007002);
					infofloppy("SY", azienda.CodiceFiscale, 1, 7, 3, "NP", quadrosy.SY007003);
					infofloppy("SY", azienda.CodiceFiscale, 1, 7, 4, "VP", quadrosy.SY007004);
					infofloppy("SY", azienda.CodiceFiscale, 1, 7, 5, "NP", quadrosy.SY007005);
					infofloppy("SY", azienda.CodiceFiscale, 1, 7, 6, "VP", quadrosy.SY007006);
					infofloppy("SY", azienda.CodiceFiscale, 1, 7, 7, "NP", quadrosy.SY007007);
					infofloppy("SY", azienda.CodiceFiscale, 1, 7, 8, "VP", quadrosy.SY007008);
					infofloppy("SY", azienda.CodiceFiscale, 1, 7, 9, "NP", quadrosy.SY007009);
					infofloppy("SY", azienda.CodiceFiscale, 1, 7, 10, "VP", quadrosy.SY007010);
					infofloppy("SY", azienda.CodiceFiscale, 1, 7, 11, "NP", quadrosy.SY007011);

					infofloppy("SY", azienda.CodiceFiscale, 1, 8, 1, "CF", quadrosy.SY008001);
					infofloppy("SY", azienda.CodiceFiscale, 1, 8, 2, "VP", quadrosy.SY008002);
					infofloppy("SY", azienda.CodiceFiscale, 1, 8, 3, "NP", quadrosy.SY008003);
					infofloppy("SY", azienda.CodiceFiscale, 1, 8, 4, "VP", quadrosy.SY008004);
					infofloppy("SY", azienda.CodiceFiscale, 1, 8, 5, "NP", quadrosy.SY008005);
					infofloppy("SY", azienda.CodiceFiscale, 1, 8, 6, "VP", quadrosy.SY008006);
					infofloppy("SY", azienda.CodiceFiscale, 1, 8, 7, "NP", quadrosy.SY008007);
					infofloppy("SY", azienda.CodiceFiscale, 1, 8, 8, "VP", quadrosy.SY008008);
					infofloppy("SY", azienda.CodiceFiscale, 1, 8, 9, "NP", quadrosy.SY008009);
					infofloppy("SY", azienda.CodiceFiscale, 1, 8, 10, "VP", quadrosy.SY008010);
					infofloppy("SY", azienda.CodiceFiscale, 1, 8, 11, "NP", quadrosy.SY008011);

					infofloppy("SY", azienda.CodiceFiscale, 1, 9, 1, "CF", quadrosy.SY009001);
					infofloppy("SY", azienda.CodiceFiscale, 1, 9, 2, "VP", quadrosy.SY009002);
					infofloppy("SY", azienda.CodiceFiscale, 1, 9, 3, "NP", quadrosy.SY009003);
					infofloppy("SY", azienda.CodiceFiscale, 1, 9, 4, "VP", quadrosy.SY009004);
					infofloppy("SY", azienda.CodiceFiscale, 1, 9, 5, "NP", quadrosy.SY009005);
					infofloppy("SY", azienda.CodiceFiscale, 1, 9, 6, "VP", quadrosy.SY009006);
					infofloppy("SY", azienda.CodiceFiscale, 1, 9, 7, "NP", quadrosy.SY009007);
					infofloppy("SY", azienda.CodiceFiscale, 1, 9, 8, "VP", quadrosy.SY009008);
					infofloppy("SY", azienda.CodiceFiscale, 1, 9, 9, "NP", quadrosy.SY009009);
					infofloppy("SY", azienda.CodiceFiscale, 1, 9, 10, "VP", quadrosy.SY009010);
					infofloppy("SY", azienda.CodiceFiscale, 1, 9, 11, "NP", quadrosy.SY009011);

					infofloppy("SY", azienda.CodiceFiscale, 1, 10, 1, "CF", quadrosy.SY010001);
					infofloppy("SY", azienda.CodiceFiscale, 1, 10, 2, "VP", quadrosy.SY010002);
					infofloppy("SY", azienda.CodiceFiscale, 1, 10, 3, "NP", quadrosy.SY010003);
					infofloppy("SY", azienda.CodiceFiscale, 1, 10, 4, "VP", quadrosy.SY010004);
					infofloppy("SY", azienda.CodiceFiscale, 1, 10, 5, "NP", quadrosy.SY010005);
					infofloppy("SY", azienda.CodiceFiscale, 1, 10, 6, "VP", quadrosy.SY010006);
					infofloppy("SY", azienda.CodiceFiscale, 1, 10, 7, "NP", quadrosy.SY010007);
					infofloppy("SY", azienda.CodiceFiscale, 1, 10, 8, "VP", quadrosy.SY010008);
					infofloppy("SY", azienda.CodiceFiscale, 1, 10, 9, "NP", quadrosy.SY010009);
					infofloppy("SY", azienda.CodiceFiscale, 1, 10, 10, "VP", quadrosy.SY010010);
					infofloppy("SY", azienda.CodiceFiscale, 1, 10, 11, "NP", quadrosy.SY010011);

					infofloppy("SY", azienda.CodiceFiscale, 1, 11, 1, "CF", quadrosy.SY011001);
					infofloppy("SY", azienda.CodiceFiscale, 1, 11, 2, "VP", quadrosy.SY011002);
					infofloppy("SY", azienda.CodiceFiscale, 1, 11, 3, "NP", quadrosy.SY011003);
					infofloppy("SY", azienda.CodiceFiscale, 1, 11, 4, "VP", quadrosy.SY011004);
					infofloppy("SY", azienda.CodiceFiscale, 1, 11, 5, "NP", quadrosy.SY011005);
					infofloppy("SY", azienda.CodiceFiscale, 1, 11, 6, "VP", quadrosy.SY011006);
					infofloppy("SY", azienda.CodiceFiscale, 1, 11, 7, "NP", quadrosy.SY011007);
					infofloppy("SY", azienda.CodiceFiscale, 1, 11, 8, "VP", quadrosy.SY011008);
					infofloppy("SY", azienda.CodiceFiscale, 1, 11, 9, "NP", quadrosy.SY011009);
					infofloppy("SY", azienda.CodiceFiscale, 1, 11, 10, "VP", quadrosy.SY011010);
					infofloppy("SY", azienda.CodiceFiscale, 1, 11, 11, "NP", quadrosy.SY011011);

					// Rows 12 to 15 have three fields each, one "CF" and two "VP". They are
					// written identically in both branches, so a change to them has to be made in
					// both places.
					infofloppy("SY", azienda.CodiceFiscale, 1, 12, 1, "CF", quadrosy.SY012001);
					infofloppy("SY", azienda.CodiceFiscale, 1, 12, 2, "VP", quadrosy.SY012002);
					infofloppy("SY", azienda.CodiceFiscale, 1, 12, 3, "VP", quadrosy.SY012003);

					infofloppy("SY", azienda.CodiceFiscale, 1, 13, 1, "CF", quadrosy.SY013001);
					infofloppy("SY", azienda.CodiceFiscale, 1, 13, 2, "VP", quadrosy.SY013002);
					infofloppy("SY", azienda.CodiceFiscale, 1, 13, 3, "VP", quadrosy.SY013003);

					infofloppy("SY", azienda.CodiceFiscale, 1, 14, 1, "CF", quadrosy.SY014001);
					infofloppy("SY", azienda.CodiceFiscale, 1, 14, 2, "VP", quadrosy.SY014002);
					infofloppy("SY", azienda.CodiceFiscale, 1, 14, 3, "VP", quadrosy.SY014003);

					infofloppy("SY", azienda.CodiceFiscale, 1, 15, 1, "CF", quadrosy.SY015001);
					infofloppy("SY", azienda.CodiceFiscale, 1, 15, 2, "VP", quadrosy.SY015002);
					infofloppy("SY", azienda.CodiceFiscale, 1, 15, 3, "VP", quadrosy.SY015003);
				}
                else
                {
					// From 2015 the eleven-column block read from SY007 to SY011 moves up to rows
					// 2 to 6. Worked case: before 2015, SY009004 is written at row 9, column 4;
					// here it is written at row 4, column 4, with the same "VP" type code.
					infofloppy("SY", azienda.CodiceFiscale, 1, 2, 1, "CF", quadrosy.SY007001);
					infofloppy("SY", azienda.CodiceFiscale, 1, 2, 2, "VP", quadrosy.SY007002);
					infofloppy("SY", azienda.CodiceFiscale, 1, 2, 3, "NP", quadrosy.SY007003);
					infofloppy("SY", azienda.CodiceFiscale, 1, 2, 4, "VP", quadrosy.SY007004);
					infofloppy("SY", azienda.CodiceFiscale, 1, 2, 5, "NP", quadrosy.SY007005);
					infofloppy("SY", azienda.CodiceFiscale, 1, 2, 6, "VP", quadrosy.SY007006);
					infofloppy("SY", azienda.CodiceFiscale, 1, 2, 7, "NP", quadrosy.SY007007);
					infofloppy("SY", azienda.CodiceFiscale, 1, 2, 8, "VP", quadrosy.SY007008);
					infofloppy("SY", azienda.CodiceFiscale, 1, 2, 9, "NP", quadrosy.SY007009);
					infofloppy("SY", azienda.CodiceFiscale, 1, 2, 10, "VP", quadrosy.SY007010);
					infofloppy("SY", azienda.CodiceFiscale, 1, 2, 11, "NP", quadrosy.SY007011);

					infofloppy("SY", azienda.CodiceFiscale, 1, 3, 1, "CF", quadrosy.SY008001);
					infofloppy("SY", azienda.CodiceFiscale, 1, 3, 2, "VP", quadrosy.SY008002);
					infofloppy("SY", azienda.CodiceFiscale, 1, 3, 3, "NP", quadrosy.SY008003);
					infofloppy("SY", azienda.CodiceFiscale, 1, 3, 4, "VP", quadrosy.SY008004);
					infofloppy("SY", azienda.CodiceFiscale, 1, 3, 5, "NP", quadrosy.SY008005);
					infofloppy("SY", azienda.CodiceFiscale, 1, 3, 6, "VP", quadrosy.SY008006);
					infofloppy("SY", azienda.CodiceFiscale, 1, 3, 7, "NP", quadrosy.SY008007);
					infofloppy("SY", azienda.CodiceFiscale, 1, 3, 8, "VP", quadrosy.SY008008);
					infofloppy("SY", azienda.CodiceFiscale, 1, 3, 9, "NP", quadrosy.SY008009);
					infofloppy("SY", azienda.CodiceFiscale, 1, 3, 10, "VP", quadrosy.SY008010);
					infofloppy("SY", azienda.CodiceFiscale, 1, 3, 11, "NP", quadrosy.SY008011);

					infofloppy("SY", azienda.CodiceFiscale, 1, 4, 1, "CF", quadrosy.SY009001);
					infofloppy("SY", azienda.CodiceFiscale, 1, 4, 2, "VP", quadrosy.SY009002);
					infofloppy("SY", azienda.CodiceFiscale, 1, 4, 3, "NP", quadrosy.SY009003);
					infofloppy("SY", azienda.CodiceFiscale, 1, 4, 4, "VP", quadrosy.SY009004);
					infofloppy("SY", azienda.CodiceFiscale, 1, 4, 5, "NP", quadrosy.SY009005);
					infofloppy("SY", azienda.CodiceFiscale, 1, 4, 6, "VP", quadrosy.SY009006);
					infofloppy("SY", azienda.CodiceFiscale, 1, 4, 7, "NP", quadrosy.SY009007);
					infofloppy("SY", azienda.CodiceFiscale, 1, 4, 8, "VP", quadrosy.SY009008);
					infofloppy("SY", azienda.CodiceFiscale, 1, 4, 9, "NP", quadrosy.SY009009);
					infofloppy("SY", azienda.CodiceFiscale, 1, 4, 10, "VP", quadrosy.SY009010);
					infofloppy("SY", azienda.CodiceFiscale, 1, 4, 11, "NP", quadrosy.SY009011);

					infofloppy("SY", azienda.CodiceFiscale, 1, 5, 1, "CF", quadrosy.SY010001);
					infofloppy("SY", azienda.CodiceFiscale, 1, 5, 2, "VP", quadrosy.SY010002);
					infofloppy("SY", azienda.CodiceFiscale, 1, 5, 3, "NP", quadrosy.SY010003);
					infofloppy("SY", azienda.CodiceFiscale, 1, 5, 4, "VP", quadrosy.SY010004);
					infofloppy("SY", azienda.CodiceFiscale, 1, 5, 5, "NP", quadrosy.SY010005);
					infofloppy("SY", azienda.CodiceFiscale, 1, 5, 6, "VP", quadrosy.SY010006);
					infofloppy("SY", azienda.CodiceFiscale, 1, 5, 7, "NP", quadrosy.SY010007);
					infofloppy("SY", azienda.CodiceFiscale, 1, 5, 8, "VP", quadrosy.SY010008);
					infofloppy("SY", azienda.CodiceFiscale, 1, 5, 9, "NP", quadrosy.SY010009);
					infofloppy("SY", azienda.CodiceFiscale, 1, 5, 10, "VP", quadrosy.SY010010);
					infofloppy("SY", azienda.CodiceFiscale, 1, 5, 11, "NP", quadrosy.SY010011);

					infofloppy("SY", azienda.CodiceFiscale, 1, 6, 1, "CF", quadrosy.SY011001);
					infofloppy("SY", azienda.CodiceFiscale, 1, 6, 2, "VP", quadrosy.SY011002);
					infofloppy("SY", azienda.CodiceFiscale, 1, 6, 3, "NP", quadrosy.SY011003);
					infofloppy("SY", azienda.CodiceFiscale, 1, 6, 4, "VP", quadrosy.SY011004);
					infofloppy("SY", azienda.CodiceFiscale, 1, 6, 5, "NP", quadrosy.SY011005);
					infofloppy("SY", azienda.CodiceFiscale, 1, 6, 6, "VP", quadrosy.SY011006);
					infofloppy("SY", azienda.CodiceFiscale, 1, 6, 7, "NP", quadrosy.SY011007);
					infofloppy("SY", azienda.CodiceFiscale, 1, 6, 8, "VP", quadrosy.SY011008);
					infofloppy("SY", azienda.CodiceFiscale, 1, 6, 9, "NP", quadrosy.SY011009);
					infofloppy("SY", azienda.CodiceFiscale, 1, 6, 10, "VP", quadrosy.SY011010);
					infofloppy("SY", azienda.CodiceFiscale, 1, 6, 11, "NP", quadrosy.SY011011);

					// The five-column block read from SY002 to SY006 moves down to rows 7 to 11
					// and keeps only columns 1 to 3. The fourth "VP" column and the fifth "CB"
					// column of those rows (for example SY002004 and SY002005) are not written for
					// these years.
					infofloppy("SY", azienda.CodiceFiscale, 1, 7, 1, "CF", quadrosy.SY002001);
					infofloppy("SY", azienda.CodiceFiscale, 1, 7, 2, "CF", quadrosy.SY002002);
					infofloppy("SY", azienda.CodiceFiscale, 1, 7, 3, "VP", quadrosy.SY002003);

					infofloppy("SY", azienda.CodiceFiscale, 1, 8, 1, "CF", quadrosy.SY003001);
					infofloppy("SY", azienda.CodiceFiscale, 1, 8, 2, "CF", quadrosy.SY003002);
					infofloppy("SY", azienda.CodiceFiscale, 1, 8, 3, "VP", quadrosy.SY003003);

					infofloppy("SY", azienda.CodiceFiscale, 1, 9, 1, "CF", quadrosy.SY004001);
					infofloppy("SY", azienda.CodiceFiscale, 1, 9, 2, "CF", quadrosy.SY004002);
					infofloppy("SY", azienda.CodiceFiscale, 1, 9, 3, "VP", quadrosy.SY004003);

					infofloppy("SY", azienda.CodiceFiscale, 1, 10, 1, "CF", quadrosy.SY005001);
					infofloppy("SY", azienda.CodiceFiscale, 1, 10, 2, "CF", quadrosy.SY005002);
					infofloppy("SY", azienda.CodiceFiscale, 1, 10, 3, "VP", quadrosy.SY005003);

					infofloppy("SY", azienda.CodiceFiscale, 1, 11, 1, "CF", quadrosy.SY006001);
					infofloppy("SY", azienda.CodiceFiscale, 1, 11, 2, "CF", quadrosy.SY006002);
					infofloppy("SY", azienda.CodiceFiscale, 1, 11, 3, "VP", quadrosy.SY006003);

					// Rows 12 to 15 match the pre-2015 branch exactly: same rows, columns, type
					// codes and properties.
					infofloppy("SY", azienda.CodiceFiscale, 1, 12, 1, "CF", quadrosy.SY012001);
					infofloppy("SY", azienda.CodiceFiscale, 1, 12, 2, "VP", quadrosy.SY012002);
					infofloppy("SY", azienda.CodiceFiscale, 1, 12, 3, "VP", quadrosy.SY012003);

					infofloppy("SY", azienda.CodiceFiscale, 1, 13, 1, "CF", quadrosy.SY013001);
					infofloppy("SY", azienda.CodiceFiscale, 1, 13, 2, "VP", quadrosy.SY013002);
					infofloppy("SY", azienda.CodiceFiscale, 1, 13, 3, "VP", quadrosy.SY013003);

					infofloppy("SY", azienda.CodiceFiscale, 1, 14, 1, "CF", quadrosy.SY014001);
					infofloppy("SY", azienda.CodiceFiscale, 1, 14, 2, "VP", quadrosy.SY014002);
					infofloppy("SY", azienda.CodiceFiscale, 1, 14, 3, "VP", quadrosy.SY014003);

					infofloppy("SY", azienda.CodiceFiscale, 1, 15, 1, "CF", quadrosy.SY015001);
					infofloppy("SY", azienda.CodiceFiscale, 1, 15, 2, "VP", quadrosy.SY015002);
					infofloppy("SY", azienda.CodiceFiscale, 1, 15, 3, "VP", quadrosy.SY015003);
				}
				// A single write follows all field calls of either branch, so the whole SY section
				// goes out as one record whatever the year.
				scrivirecord(file770, recorddati);
			}
		}

		/// <summary>
		/// Emits the SS section: one record per entry returned for the company and year, each
		/// holding fields on rows 1 to 4. Unlike the SY method, nothing here depends on AnnoRedditi
		/// beyond the lookup itself.
		/// </summary>
		private void FileTelematicoSS2013(Aziende azienda, StreamWriter file770)
        {
			// The provider returns a collection. A null collection skips the section entirely. An
			// empty one passes the null check, but the loop runs zero times, so nothing is written
			// in that case either.
			ObservableCollection<Quadross> quadriss = provider.GetQuadriSS(azienda.Id, AnnoRedditi);

			if (quadriss != null)
            {
				// This is the module number passed to the header and to every field call for each
				// entry.
				int quadrocorrente = 1;
                // Sorting by IdEstinto puts the entry with a null IdEstinto first, since the
                // default ordering places nulls before any value. This makes the company's own
                // entry come before bridator predecessors, and the order of records in the file follows
                // this sort.
                foreach (Quadross quadross in quadriss.OrderBy(x => x.IdEstinto))
                {
					// Every entry gets bridator own header, so each record is complete on bridator own. The
					// module number passed here is the one repeated in every field of the record.
					intestarigo("J", azienda.CodiceFiscale, quadrocorrente);
					// Row 1 holds only the fiscal code belonging to the entry's IdEstinto, fetched
					// through a second provider lookup. The entry with a null IdEstinto, which
					// sorts first, writes no row 1 and starts directly at row 2. Example: with the
					// company's own entry and two predecessors, three records are written, and
					// only the second and third contain row 1.
					if (quadross.IdEstinto != null)
						infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 1, 1, "CF", provider.GetCodiceFiscaleEstinto(quadross.IdEstinto));
					// Row 2 has 48 "VP" fields in fixed column order from 1 to 48. Each call
					// states its column explicitly, so inserting a field in the middle means
					// renumbering every later call by hand.
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 2, 1, "VP", quadross.RitenuteIrpef);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 2, 2, "VP", quadross.RitenuteIrpefSospese);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 2, 3, "VP", quadross.CreditiRecuperati);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 2, 4, "VP", quadross.AddizionaleRegionaleAnnoPrec);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 2, 5, "VP", quadross.AddizionaleRegionaleRapportiCessati);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 2, 6, "VP", quadross.AddizionaleRegionaleSospesa);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 2, 7, "VP", quadross.IrpefPost2802);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 2, 8, "VP", quadross.AddizionaleComunaleAnnoPrec);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 2, 9, "VP", quadross.AddizionaleComunaleAcconto);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 2, 10, "VP", quadross.AddizionaleComunaleRapportiCessati);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 2, 11, "VP", quadross.AddizionaleComunaleSaldoSospesa);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 2, 12, "VP", quadross.AddizionaleComunaleAccontoSospesa);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 2, 13, "VP", quadross.ContributoSolidarieta);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 2, 14, "VP", quadross.ContributoSolidarietaSospesa);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 2, 15, "VP", quadross.RitenuteOperate);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 2, 16, "VP", quadross.RitenuteSospese);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 2, 17, "VP", quadross.RitenuteIrpefImposta);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 2, 18, "VP", quadross.AddizionaleRegionaleImposta);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 2, 19, "VP", quadross.RitenuteIrpefImpostaSospese);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 2, 20, "VP", quadross.AddizionaleRegionaleImpostaSospese);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 2, 21, "VP", quadross.RitenuteOperateTassazioneSeparata);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 2, 22, "VP", quadross.RitenuteSospeseTassazioneSeparata);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 2, 23, "VP", quadross.RitenuteOperateTFR);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 2, 24, "VP", quadross.RitenuteSospeseTFR);
					// Columns 25 to 48 come in pairs: an odd column takes an AF value and the next
					// even column takes the matching Interessi value. For example,
					// AFSaldoIRPEFAnnoPrecedente goes to column 25 and
					// AFSaldoIRPEFAnnoPrecedenteInteressi to column 26, and the pattern runs
					// through AFSecondaRataCedolareSecca at 47 and its Interessi at 48.
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 2, 25, "VP", quadross.AFSaldoIRPEFAnnoPrecedente);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 2, 26, "VP", quadross.AFSaldoIRPEFAnnoPrecedenteInteressi);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 2, 27, "VP", quadross.AFPrimoAccontoIRPEF);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 2, 28, "VP", quadross.AFPrimoAccontoIRPEFInteressi);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 2, 29, "VP", quadross.AFAddizionaleRegionaleAnnoPrecedente);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 2, 30, "VP", quadross.AFAddizionaleRegionaleAnnoPrecInteressi);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 2, 31, "VP", quadross.AFSaldoAddComunaleAnnoPrec);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 2, 32, "VP", quadross.AFSaldoAddComunaleAnnoPrecInteressi);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 2, 33, "VP", quadross.AFAddizionaleComunale);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 2, 34, "VP", quadross.AFAddizionaleComunaleInteressi);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 2, 35, "VP", quadross.AFSecondoAccontoIRPEF);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 2, 36, "VP", quadross.AFSecondoAccontoIRPEFInteressi);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 2, 37, "VP", quadross.AFAccontoTassSeparata);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 2, 38, "VP", quadross.AFAccontoTassSeparataInteressi);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 2, 39, "VP", quadross.AFImpostaPremi);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 2, 40, "VP", quadross.AFImpostaPremiInteressi);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 2, 41, "VP", quadross.AFCedolareSeccaAnnoPrec);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 2, 42, "VP", quadross.AFCedolareSeccaAnnoPrecInteressi);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 2, 43, "VP", quadross.AFCedolareSeccaPrimaRata);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 2, 44, "VP", quadross.AFCedolareSeccaPrimaRataInteressi);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 2, 45, "VP", quadross.AFContributoSolidarieta);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 2, 46, "VP", quadross.AFContributoSolidarietaInteressi);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 2, 47, "VP", quadross.AFSecondaRataCedolareSecca);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 2, 48, "VP", quadross.AFSecondaRataCedolareSeccaInteressi);

					// Row 3 carries six "VP" values, columns 1 to 6, read from the LA-prefixed
					// properties.
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 3, 1, "VP", quadross.LARitenuteAcconto);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 3, 2, "VP", quadross.LARitenuteImposta);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 3, 3, "VP", quadross.LARitenuteSospese);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 3, 4, "VP", quadross.LAAddizionaleRegionaleAcconto);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 3, 5, "VP", quadross.LAAddizionaleRegionaleImposta);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 3, 6, "VP", quadross.LAAddizionaleRegionaleSospesa);

					// Row 4 carries fifteen "VP" values read from the OS-prefixed properties.
					// Unlike the AF block on row 2, there are no paired Interessi columns here.
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 4, 1, "VP", quadross.OSAddizRegionaleAnnoPrecNonTratt);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 4, 2, "VP", quadross.OSAddizComSaldoAnnoPrecNonTratt);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 4, 3, "VP", quadross.OSAddizionaleComunaleAcconto);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 4, 4, "VP", quadross.OSSaldoIRPEFAnnoPrec);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 4, 5, "VP", quadross.OSPrimoAccontoIRPEF);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 4, 6, "VP", quadross.OSAddizionaleRegionaleAnnoPrec);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 4, 7, "VP", quadross.OSSaldoAddizComunaleAnnoPrec);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 4, 8, "VP", quadross.OSAccontoAddizComunale);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 4, 9, "VP", quadross.OSSecondoAccontoIRPEF);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 4, 10, "VP", quadross.OSAccontoTassazioneSeparata);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 4, 11, "VP", quadross.OSImpostaSostitutivaPremi);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 4, 12, "VP", quadross.OSCedolareSeccaAnnoPrec);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 4, 13, "VP", quadross.OSPrimaRataCedolareSecca);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 4, 14, "VP", quadross.OSSecondaRataCedolareSecca);
					infofloppy("SS", azienda.CodiceFiscale, quadrocorrente, 4, 15, "VP", quadross.OSContributoSolidarieta);
					// The write sits inside the loop, so each entry becomes its own record, in the
					// sort order set above. Each record is complete by the time it is written: it
					// contains that entry's header and all of its fields.
					scrivirecord(file770, recorddati);
                }
            }
        }
    }
}
