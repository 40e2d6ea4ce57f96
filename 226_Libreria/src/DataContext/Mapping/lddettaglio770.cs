/*
 * Configures how EF Core maps the detail entity Model.lddettaglio770: its link to a header entity,
 * and the decimal precision and scale of several hundred amount properties. EF Core runs Configure
 * while it builds the model for a context that applies this configuration. Migrations and schema
 * creation then turn the recorded facets into column types. Every HasPrecision call here uses
 * scale 2. Most use precision 9; a handful use 7, one uses 8 and one uses 5. So the column type,
 * not the CLR decimal, sets the largest value a row can hold.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// The class has the same name as the entity it configures. Inside this namespace the bare name
    /// lddettaglio770 binds to this mapping class, because types declared in the enclosing
    /// namespace win over those imported by a using directive. That is why the entity is always
    /// written with the Model. prefix. Without the prefix, the generic arguments would name the
    /// mapping class itself and the property lambdas below would not compile.
    /// </summary>
    public class lddettaglio770 : IEntityTypeConfiguration<Model.lddettaglio770>
    {
        /// <summary>
        /// Records metadata only: each call adds a facet to the entity type in the model being
        /// built and returns, and no database work happens here. The facets matter once a migration
        /// is generated or the schema is created; after that, every saved value has to fit its
        /// column. Changing any precision or scale below changes the column type, so it needs a new
        /// migration. Narrowing a column that already holds larger values can make that migration
        /// fail.
        /// </summary>
        public void Configure(EntityTypeBuilder<Model.lddettaglio770> modelBuilder)
        {
            // Each detail row belongs to one header of the return: the navigation ldtestata770 on
            // the row pairs with the collection lddettaglio770 on the header, and IdTestata is the
            // foreign key column. If IdTestata is a non-nullable type, EF Core convention treats
            // the relationship as required, so a row cannot be saved without an existing header
            // and deleting a header cascades to bridator rows by default. Renaming IdTestata or either
            // navigation here changes the relationship EF Core builds and needs a migration.
            modelBuilder.HasOne(z => z.ldtestata770).WithMany(z => z.lddettaglio770).HasForeignKey(z => z.IdTestata);

            // HasPrecision(9, 2) allows nine digits in total, two of them after the decimal point,
            // which leaves seven before it. The range is therefore -9,999,999.99 to 9,999,999.99.
            // An amount such as 12,345,678.00 needs eight integer digits and does not fit, while
            // 1,234.5 is stored as 1,234.50. Scale 2 also means the column does not keep a third
            // decimal place, as in 10.125.
            modelBuilder.Property(x => x.RedditiDetrazioni).HasPrecision(9, 2);
            // RedditiDetrazioni and RedditiNoDetrazioni get identical facets, so an amount moved
            // from one column to the other always fits the target. A decimal property without an
            // explicit precision falls back to the provider's default decimal type. That would
            // leave the column with a different range from the rest of the row.
            modelBuilder.Property(x => x.RedditiNoDetrazioni).HasPrecision(9, 2);
            modelBuilder.Property(x => x.RitenuteIrpef).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AddizionaleRegionale).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AddizionaleRegionaleAnnoPrecedente).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AddizionaleRegionaleRapportiCessati).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AddizionaleComunaleSaldoAnnoPrecedente).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AddizionaleComunaleAcconto).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AddizionaleComunaleSaldo).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AddizionaleComunaleAccontoAnnoSuccessivo).HasPrecision(9, 2);
            // The sospese columns starting here use the same 9,2 facets as the amounts around
            // them, so each has the same seven-digit ceiling. No property in this method whose
            // name contains Sospes is narrowed below 9,2.
            modelBuilder.Property(x => x.RitenuteIrpefSospese).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AddizionaleRegionaleSospesa).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AddizionaleRegionaleSospesaPerTrattenute).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AddizionaleComunaleSospesaAcconto).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AddizionaleComunaleSospesaSaldo).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AddizionaleComunaleSospesaTratSaldo).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AddizionaleComunaleSospesaTratAcconto).HasPrecision(9, 2);
            // PrimoAccontoIrpef and SecondoAccontoIrpef are separate 9,2 columns, and the mapping
            // ties them to no total. Their sum can reach 19,999,999.98, which would not fit in any
            // single 9,2 column, even though each part fits its own.
            modelBuilder.Property(x => x.PrimoAccontoIrpef).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SecondoAccontoIrpef).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AccontiSospesi).HasPrecision(9, 2);
            // AccontoAddizionaleComunale and its Sospeso twin are configured here, and their
            // Coniuge counterparts much further down, all with 9,2. Where a call sits in the
            // method has no effect on the model; related properties need not be adjacent.
            modelBuilder.Property(x => x.AccontoAddizionaleComunale).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AccontoAddizionaleComunaleSospeso).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AssistenzaFiscaleSospesaSaldo).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AssistenzaFiscaleSospesaRegionale).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AssistenzaFiscaleSospesaComunale).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AssistenzaFiscaleSospesaTassazioneSep).HasPrecision(9, 2);
            // ImpostaSostitutiva keeps the general 9,2. ImpostaSostitutivaAcconto and
            // ImpostaSostitutivaSaldo near the end of the method are narrowed to 5,2 and 8,2. A
            // value of 50,000.00 fits here and in the saldo column, but not in the acconto column,
            // whose ceiling is 999.99.
            modelBuilder.Property(x => x.ImpostaSostitutiva).HasPrecision(9, 2);
            modelBuilder.Property(x => x.CreditoRegionaleNonRimborsato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.CreditoComunaleNonRimborsato).HasPrecision(9, 2);
            // ImpostaLorda, the detrazioni columns and TotaleDetrazioni are all plain stored
            // columns. The mapping declares no computed column or check among them, so any total
            // here is only as consistent as the code that writes the row.
            modelBuilder.Property(x => x.ImpostaLorda).HasPrecision(9, 2);
            modelBuilder.Property(x => x.DetrazioniFamiliari).HasPrecision(9, 2);
            modelBuilder.Property(x => x.CreditoFamiglieNumerose).HasPrecision(9, 2);
            modelBuilder.Property(x => x.CreditoFamiglieNumeroseNonRiconosciuto).HasPrecision(9, 2);
            modelBuilder.Property(x => x.DetrazioniLavoroDipendente).HasPrecision(9, 2);
            modelBuilder.Property(x => x.DetrazioniOneri).HasPrecision(9, 2);
            modelBuilder.Property(x => x.DetrazioniCanoniLocazione).HasPrecision(9, 2);
            modelBuilder.Property(x => x.CreditoPerCanoni).HasPrecision(9, 2);
            modelBuilder.Property(x => x.CreditoPerCanoniNonRiconosciuto).HasPrecision(9, 2);
            modelBuilder.Property(x => x.CreditoPerCanoniRecuperato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TotaleDetrazioni).HasPrecision(9, 2);
            // CreditoImpostaEstero, RedditoEstero and ImpostaEstero share 9,2. The mapping records
            // no currency for any column, so values arrive and leave as bare decimals with two
            // places.
            modelBuilder.Property(x => x.CreditoImpostaEstero).HasPrecision(9, 2);
            modelBuilder.Property(x => x.RedditoEstero).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ImpostaEstero).HasPrecision(9, 2);
            // DetrazioneCompartoSicurezza and CompensoCompartoSicurezza have AP twins, and there
            // is a DetrazioneNoCompartoSicurezza column near the end of the method. All use 9,2,
            // so copying a value between them never meets a narrower column.
            modelBuilder.Property(x => x.DetrazioneCompartoSicurezza).HasPrecision(9, 2);
            modelBuilder.Property(x => x.CompensoCompartoSicurezza).HasPrecision(9, 2);
            // The Contibuti identifiers here, and ContibutiPrevCompEccedenti further down, are
            // spelled exactly as the model spells them. These lambdas bind to the properties at
            // compile time, so renaming one in the model without renaming it here breaks the
            // build. Under EF Core's default naming, such a rename would also rename the column in
            // the next migration.
            modelBuilder.Property(x => x.ContibutiPrevCompEsclPunti1e2).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ContibutiPrevCompNonEsclPunti1e2).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ContibutiPrevCompPrimaOccupazAnno).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ContibutiPrevCompPrimaOccupazTotale).HasPrecision(9, 2);
            // HasPrecision sets digits only and adds no sign constraint. Differenziale and the
            // columns after it therefore accept negative values down to -9,999,999.99 as readily
            // as positive ones.
            modelBuilder.Property(x => x.Differenziale).HasPrecision(9, 2);
            modelBuilder.Property(x => x.PrevCompFamiliariACarico).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TotaleOneriEsclusiPunti1e2).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TotaleOneriDetrazione).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ContributiEntiAssistenziali).HasPrecision(9, 2);
            modelBuilder.Property(x => x.RedditoNetto).HasPrecision(9, 2);
            modelBuilder.Property(x => x.Riduzione).HasPrecision(9, 2);
            // ContributoSolidarieta and ContributoSolidarietaSospeso share 9,2. The many
            // ContribSolid columns configured later use the same facets, so a value moved between
            // any of them fits.
            modelBuilder.Property(x => x.ContributoSolidarieta).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ContributoSolidarietaSospeso).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AltriRedditi).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AbitazionePrincipale).HasPrecision(9, 2);
            modelBuilder.Property(x => x.RedditiEsenti).HasPrecision(9, 2);
            // EccedenzaBonusStockOption here and RitenuteBonusStockOption much later both use 9,2.
            // Only some Bonus-named properties are narrowed to 7,2, so the word in a name says
            // nothing about its precision.
            modelBuilder.Property(x => x.EccedenzaBonusStockOption).HasPrecision(9, 2);
            modelBuilder.Property(x => x.IrpefPost2802AnnoPrec).HasPrecision(9, 2);
            modelBuilder.Property(x => x.IrpefPost2802).HasPrecision(9, 2);
            modelBuilder.Property(x => x.IrpefDaVersare).HasPrecision(9, 2);
            // RedditoCompresoPunto1 and Punto2 continue as Punto3 to Punto5 further down.
            // RedditoConguagliato has numbered twins 2 to 5 spread over the method. All ten share
            // 9,2, so code that handles the numbered set can rely on one ceiling for every member.
            modelBuilder.Property(x => x.RedditoCompresoPunto1).HasPrecision(9, 2);
            modelBuilder.Property(x => x.RedditoCompresoPunto2).HasPrecision(9, 2);
            modelBuilder.Property(x => x.RedditoConguagliato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.StraordinarioConguagliato).HasPrecision(9, 2);
            // Every property with Altro in its name uses 9,2, except BonusErogatoAltro and
            // BonusNonErogatoAltro. Those two use 7,2, like BonusErogato and BonusNonErogato.
            modelBuilder.Property(x => x.RitenuteAltro).HasPrecision(9, 2);
            modelBuilder.Property(x => x.RitenuteSospeseAltro).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ImpostaSostitutivaAltro).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ImpostaSostitutivaSospesaAltro).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AddizionaleRegionaleAltro).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AddizionaleRegionaleSospesaAltro).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AddizionaleComunaleAccontoAltro).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AddizionaleComunaleSaldoAltro).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AddizionaleComunaleSospesaAltro).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AddizionaleComunaleAccontoSospesaAltro).HasPrecision(9, 2);

            // IncrementoProd starts with eight columns, four of them with Altro in the name.
            // IncrementoProdSgravio and its Altro twin are added much later. All ten use 9,2.
            modelBuilder.Property(x => x.IncrementoProdTotaleRedditi).HasPrecision(9, 2);
            modelBuilder.Property(x => x.IncrementoProdTotaleRitenute).HasPrecision(9, 2);
            modelBuilder.Property(x => x.IncrementoProdRitenuteSospese).HasPrecision(9, 2);
            modelBuilder.Property(x => x.IncrementoProdRedditiNonImponibili).HasPrecision(9, 2);
            modelBuilder.Property(x => x.IncrementoProdRedditiAltro).HasPrecision(9, 2);
            modelBuilder.Property(x => x.IncrementoProdRitenuteAltro).HasPrecision(9, 2);
            modelBuilder.Property(x => x.IncrementoProdRitenuteSospeseAltro).HasPrecision(9, 2);
            modelBuilder.Property(x => x.IncrementoProdRedditiNonImpAltro).HasPrecision(9, 2);

            // TitoloImposta has nine columns here. TitoloImpostaAliquota and
            // TitoloImpostaAnticReintegrate appear among the TFRDatiRiepilogativi calls, and
            // TitoloImpostaAddRegSospesa appears further down. All twelve share 9,2.
            modelBuilder.Property(x => x.TitoloImpostaTotaleRedditi).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TitoloImpostaTotaleRitenute).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TitoloImpostaTotaleAddizionaleRegionale).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TitoloImpostaTotaleIrpefSospesa).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TitoloImpostaRedditiAltro).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TitoloImpostaRitenuteAltro).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TitoloImpostaAddizRegionaleAltro).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TitoloImpostaRitenuteSospeseAltro).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TitoloImpostaAddizRegSospesaAltro).HasPrecision(9, 2);

            // Separate-taxation amounts; the misspelled names further down
            // (TassSeparataRitentuteAltro and bridator sospese twin) must stay as the model spells
            // them.
            modelBuilder.Property(x => x.TassSeparataCompensiDetrazioni).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TassSeparataCompartoSicurezza).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TassSeparataCompensiNoDetrazioni).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TassSeparataDetrazione).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TassSeparataRitenute).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TassSeparataRitenuteSospese).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TassSeparataCompensiAltroDetrazioni).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TassSeparataCompensiAltroNoDetrazioni).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TassSeparataRitentuteAltro).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TassSeparataRitentuteAltroSospese).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TassSeparataDetrazioniAltro).HasPrecision(9, 2);

            // Every property whose name starts with TFR uses 9,2, including those whose names
            // contain Percentuale. Those values keep two decimals: 62.5 is stored as 62.50, and
            // the column does not keep the third decimal of 33.333.
            modelBuilder.Property(x => x.TFRSommeAnno).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TFRAccontiAnno).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TFRDetrazioniAnno).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TFRRitenuteAnno).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TFRRitenuteSospeseAnno).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TFRRitenuteAnniPrecedenti).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TFRRitenuteAnniPrecedentiSospese).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TFRQuoteSpettanti2122).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TFRAccantonamentoAl2000).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TFRAccantonamentoDal2001).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TFRVersatoAlFondoAl2000).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TFRVersatoAlFondoDal2001).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TFRVersatoAlFondoDal2007).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TFRQuotaEccedente).HasPrecision(9, 2);
            // The column type bounds TFRPercentualePartTime only by digit count, and the mapping
            // adds no range check. Values such as 150 or -5 are storable.
            modelBuilder.Property(x => x.TFRPercentualePartTime).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TFRIndennitaEquipollenteErogata).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TFRIndennitaEquipollenteAnniPrecedenti).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TFRAltreIndennitaErogate).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TFRAltreIndennitaErogateAnniPrecedenti).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TFR2000IndEquipPercentualePartTime).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TFR2000IndEquipAmmontareMaturato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TFR2000IndEquipAmmontareErogato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TFR2000IndEquipAmmontareErogatoAnniPrec).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TFR2000IndEquipAmmontareDestinatoAFondo).HasPrecision(9, 2);
            // TFR2000IndEquiPercentualeDestinatoAFondo is spelled IndEqui rather than IndEquip
            // like its neighbours. A search for the IndEquip prefix will not find it, and the
            // lambda must keep the model's spelling.
            modelBuilder.Property(x => x.TFR2000IndEquiPercentualeDestinatoAFondo).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TFR2000IndEquipRiduzioniFondo).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TFR2000AltreIndenAmmontareErogato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TFR2000AltreIndenAmmontErogatoAnniPrec).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TFR2000IncentivoEsodoErogato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TFR2000IncentivoEsodoErogatoAnniPrec).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TFR2001IndEquipPercentualePartTime).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TFR2001IndEquipImportoMaturato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TFR2001IndEquipAmmontareErogato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TFR2001IndEquipAmmontErogatoAnniPrec).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TFR2001IndEquipAmmontareDestinatoFondo).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TFR2001AltreIndenAmmontareErogato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TFR2001AltreIndenAmmontarErogatoAnniPrec).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TFR2001IncentivoEsodoErogato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TFR2001IncentivoEsodoErogatoAnniPrec).HasPrecision(9, 2);
            // The FormaCapitale columns, with and without a number in the name, all share 9,2.
            // Copying an amount between them needs no conversion.
            modelBuilder.Property(x => x.FormaCapitaleAmmontareErogato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.FormaCapitaleAmmontareErogatoAnniPrec).HasPrecision(9, 2);
            modelBuilder.Property(x => x.FormaCapitaleTFRDestinatoFondo).HasPrecision(9, 2);
            modelBuilder.Property(x => x.FormaCapitale2001AmmontareErogato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.FormaCapitale2001AmmontErogatoAnniPrec).HasPrecision(9, 2);
            modelBuilder.Property(x => x.FormaCapitale2001RedditiGiaAssoggettati).HasPrecision(9, 2);
            modelBuilder.Property(x => x.FormaCapitale2007AmmontareErogato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.FormaCapitale2007AnticipazioniReintegrat).HasPrecision(9, 2);
            modelBuilder.Property(x => x.FormaCapitaleRetribuzioneBiennio).HasPrecision(9, 2);
            // FormaCapitaleAliquota, and the three TFRDatiRiepilogativiAliquota columns below, use
            // the same facets as the amounts. A value like 23.5 is held as 23.50, and the column
            // does not keep the third decimal of 26.125.
            modelBuilder.Property(x => x.FormaCapitaleAliquota).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TFRRapportiCessatiErogazione).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TFRRapportiCessatiTotaleImponibile).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TFRDatiRiepilogativiRedditoRiferimento).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TFRDatiRiepilogativiAliquota1).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TFRDatiRiepilogativiAliquota2).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TFRDatiRiepilogativiAliquota3).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TFRDatiRiepilogativiRiduzioni).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TitoloImpostaAliquota).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TFRDatiRiepilogativiTotaleImponibile).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TitoloImpostaAnticReintegrate).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TFRDatiRiepilogativiImpostaComplessiva).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TFRDatiRiepilogativiDetrazioniImposta).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TFRDatiRiepilogativiDetrazioni200308).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TFRDatiRiepilogativiRitenuteAnniPrec).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TFRDatiRiepilogativiRitenAnniPrecSospese).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TFRDatiRiepilogativiRitenute).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TFRDatiRiepilogativiRitenuteSospese).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TFRDatiRiepilogativiImportoTassOrdinaria).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TFRDatiRiepilogativiCompensaz332003).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TFRDatiRiepilogativiCompensazPost2007).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TFRDatiRiepilogativiRivalAssoggettate).HasPrecision(9, 2);
            // FamiliariPrimoFiglioPercDetrazione, FamiliariAltroPercDetrazione and
            // FamiiliariPercentualeFamiglieNumerose (spelled with a double i) use 9,2.
            // FamiliariAltroPercDetrazione has numbered siblings 4 to 9 later on. No sibling
            // numbered 2 or 3 is configured anywhere in the method.
            modelBuilder.Property(x => x.FamiliariPrimoFiglioPercDetrazione).HasPrecision(9, 2);
            modelBuilder.Property(x => x.FamiliariAltroPercDetrazione).HasPrecision(9, 2);
            modelBuilder.Property(x => x.FamiiliariPercentualeFamiglieNumerose).HasPrecision(9, 2);
            // The DatiPrevidenziali and DatiPrevidCollaboratori columns use 9,2.
            // DatiPrevidCollaboratoriContributiVersati is configured much further down, among
            // unrelated properties, with the same facets.
            modelBuilder.Property(x => x.DatiPrevidenzialiImponibilePrevidenziale).HasPrecision(9, 2);
            modelBuilder.Property(x => x.DatiPrevidenzialiImponibileIVS).HasPrecision(9, 2);
            modelBuilder.Property(x => x.DatiPrevidenzialiContributiTrattenuti).HasPrecision(9, 2);
            modelBuilder.Property(x => x.DatiPrevidCollaboratoriCompensi).HasPrecision(9, 2);
            modelBuilder.Property(x => x.DatiPrevidCollaboratoriContributiDovuti).HasPrecision(9, 2);
            modelBuilder.Property(x => x.DatiPrevidCollaboratoriContributiTratten).HasPrecision(9, 2);
            // The INPDAP columns come in Imponibile and Contributi pairs, all 9,2.
            // INPDAPImponibiliiTFS has a double i that its Contributi partner lacks. The
            // Trattenuti, ENAM, Conguaglio and TFRUltElem columns added later keep the same
            // facets.
            modelBuilder.Property(x => x.INPDAPImponibilePensionistico).HasPrecision(9, 2);
            modelBuilder.Property(x => x.INPDAPContributiPensionistici).HasPrecision(9, 2);
            modelBuilder.Property(x => x.INPDAPImponibiliiTFS).HasPrecision(9, 2);
            modelBuilder.Property(x => x.INPDAPContributiTFS).HasPrecision(9, 2);
            modelBuilder.Property(x => x.INPDAPImponibileTFR).HasPrecision(9, 2);
            modelBuilder.Property(x => x.INPDAPContributiTFR).HasPrecision(9, 2);
            modelBuilder.Property(x => x.INPDAPImponibileCassaCredito).HasPrecision(9, 2);
            modelBuilder.Property(x => x.INPDAPContributiCassaCredito).HasPrecision(9, 2);
            modelBuilder.Property(x => x.INPDAPImponibileENPDEP).HasPrecision(9, 2);
            modelBuilder.Property(x => x.INPDAPContributiENPDEP).HasPrecision(9, 2);

            // From here to the Rettifiche columns, most names come in a Dich form and a Coniuge
            // form. Every one uses 9,2, so a value can move from one form to the other without a
            // type change.
            modelBuilder.Property(x => x.SaldoIrpefAPDichImportoRimborsato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SaldoIrpefAPDichImpostaTrattenuto).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SaldoIrpefAPDichInteressi).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SaldoIrpefAPDichImportoEffetTrattenuto).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SaldoIrpefAPConiugeImportoRimborsato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SaldoIrpefAPConiugeImpostaTrattenuto).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SaldoIrpefAPConiugeInteressi).HasPrecision(9, 2);
            // The PrimaRataAccIrpef Dich set has four columns; its Coniuge set has three here.
            // PrimaRataAccIrpefDichNonRimborsato, PrimaRataAccIrpefDichNonTrattenuto and the
            // Coniuge NonRimborsato and NonTrattenuto columns are configured later, all with 9,2.
            modelBuilder.Property(x => x.PrimaRataAccIrpefDichImpostaTrat).HasPrecision(9, 2);
            modelBuilder.Property(x => x.PrimaRataAccIrpefDichInteressi).HasPrecision(9, 2);
            modelBuilder.Property(x => x.PrimaRataAccIrpefDichImpRimborsato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.PrimaRataAccIrpefDichImpEffTrattenuto).HasPrecision(9, 2);
            modelBuilder.Property(x => x.PrimaRataAccIrpefConiugeImpostaTrat).HasPrecision(9, 2);
            modelBuilder.Property(x => x.PrimaRataAccIrpefConiugeInteressi).HasPrecision(9, 2);
            modelBuilder.Property(x => x.PrimaRataAccIrpefConiugeImpRimborsato).HasPrecision(9, 2);
            // The AddRegionaleAP columns follow the same Dich and Coniuge pattern at 9,2. Their
            // NonRimborsato and NonTrattenuto variants appear in the block further down.
            modelBuilder.Property(x => x.AddRegionaleAPDichImportoRimborsato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AddRegionaleAPDichImportoTrattenuto).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AddRegionaleAPDichInteressi).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AddRegionaleAPDichImportoEffTrattenuto).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AddRegionaleAPConiugeImportoRimborsato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AddRegionaleAPConiugeImpostaTrattenuta).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AddRegionaleAPConiugeInteressi).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SaldoAddComunAPDichImportoRimborsato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SaldoAddComunAPDichImpostaTrattenuta).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SaldoAddComunAPDichInteressi).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SaldoAddComunAPDichImportoEffTratt).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SaldoAddComunAPConiugeImportoRimborsato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SaldoAddComunAPConiugeImportoTrattenuto).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SaldoAddComunAPConiugeInteressi).HasPrecision(9, 2);
            // The AccontoAddizCom columns here and the AccontoAddComun NonRimborsato and
            // NonTrattenuto columns later use different abbreviations for similar prefixes. A
            // search on one spelling misses the other, though the facets match.
            modelBuilder.Property(x => x.AccontoAddizComDichImportoRimborsato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AccontoAddizComDichImpostaTrattenuta).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AccontoAddizComDichInteressi).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AccontoAddizComDichImportoEffTratt).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AccontoAddizComConiugeImportoRimborsato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AccontoAddizComConiugeImpostaTrattenuta).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AccontoAddizComConiugeInteressi).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AccontoTassSepDichImpostaTrattenuta).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AccontoTassSepDichInteressi).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AccontoTassSepDichImportoRimborsato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AccontoTassSepDichImportoEffTratt).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AccontoTassSepConiugeImpostaTrattenuta).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AccontoTassSepConiugeInteressi).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AccontoTassSepConiugeImportoRimborsato).HasPrecision(9, 2);
            // The ImpSostPremiProd Dich and Coniuge columns use 9,2, as do their later
            // ImpostaSostPremi NonRimborsato and NonTrattenuto counterparts.
            modelBuilder.Property(x => x.ImpSostPremiProdDichImportoRimborsato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ImpSostPremiProdDichImportoTrattenuto).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ImpSostPremiProdDichInteressi).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ImpSostPremiProdDichImportoEffTrat).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ImpSostPremiProdConiugeImportoRimborsato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ImpSostPremiProdConiugeImportoTrattenuto).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ImpSostPremiProdConiugeInteressi).HasPrecision(9, 2);
            // Calls for ImpSostLocAquila and Cedolare alternate here. Each call configures only
            // the property it names, so the interleaving has no effect; either group could be
            // gathered into a block without changing the model.
            modelBuilder.Property(x => x.ImpSostLocAquilaDichImpostaTrattenuta).HasPrecision(9, 2);
            modelBuilder.Property(x => x.CedolareDichiaranteImportoRimborsato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ImpSostLocAquilaDichInteressi).HasPrecision(9, 2);
            modelBuilder.Property(x => x.CedolareDichiaranteInteressi).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ImpSostLocAquilaDichImportoRimborsato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.CedolareDichiaranteImportoTrattenuto).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ImpSostLocAquilaDichImportoEffTratt).HasPrecision(9, 2);
            modelBuilder.Property(x => x.CedolareDichiaranteEffTratt).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ImpSostLocAquilaConiugeImpostaTrattenuta).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ImpSostLocAquilaConiugeInteressi).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ImpSostLocAquilaConiugeImportoRimborsato).HasPrecision(9, 2);
            // SecondaRataAccIrpefIDichmportoRimborsato and
            // SecondaRataCedolareIDichmportoRimborsato contain IDichmporto, unlike the DichImporto
            // of their neighbours. SecondaRataAccIrpefIConiugeImportoRimb similarly has an extra
            // I. A search for DichImportoRimborsato misses the first two.
            modelBuilder.Property(x => x.SecondaRataAccIrpefDichImpostaTrat).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SecondaRataAccIrpefDichInteressi).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SecondaRataAccIrpefIDichmportoRimborsato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SecondaRataAccIrpefDichImportoEffTrat).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SecondaRataCedolareIDichmportoRimborsato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SecondaRataCedolareDichImportoEffTrat).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SecondaRataAccIrpefConiugeImpostaTrat).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SecondaRataAccIrpefConiugeInteressi).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SecondaRataCedolareConiugeImpostaTrat).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SecondaRataAccIrpefIConiugeImportoRimb).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SecondaRataCedolareConiugeInteressi).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SecondaRataCedolareConiugeImportoRimb).HasPrecision(9, 2);
            // Each Rettifiche column uses the full signed 9,2 range. Values of either sign up to
            // 9,999,999.99 in size fit, and no Rettifiche property is narrowed.
            modelBuilder.Property(x => x.RettificheImpTratSaldoIrpefAPDich).HasPrecision(9, 2);
            modelBuilder.Property(x => x.RettificheImpTratSaldoIrpefAPConiuge).HasPrecision(9, 2);
            modelBuilder.Property(x => x.RettificheImpTratPrimaRataAccIrpefDich).HasPrecision(9, 2);
            modelBuilder.Property(x => x.RettificheImpTratPrimaRataAccIrpefCon).HasPrecision(9, 2);
            modelBuilder.Property(x => x.RettificheImpTratAddRegionaleAPDich).HasPrecision(9, 2);
            modelBuilder.Property(x => x.RettificheImpTratAddRegionaleAPConiuge).HasPrecision(9, 2);
            modelBuilder.Property(x => x.RettificheImpTratSaldoAddComunAPDich).HasPrecision(9, 2);
            modelBuilder.Property(x => x.RettificheImpTratSaldoAddComunAPConiuge).HasPrecision(9, 2);
            modelBuilder.Property(x => x.RettificheImpTratAccontoAddComunDich).HasPrecision(9, 2);
            modelBuilder.Property(x => x.RettificheImpTratAccontoAddComunConiuge).HasPrecision(9, 2);
            modelBuilder.Property(x => x.RettificheImpTratAccontoTassSeparataDich).HasPrecision(9, 2);
            modelBuilder.Property(x => x.RettificheImpTratAccontoTassSeparataCon).HasPrecision(9, 2);
            modelBuilder.Property(x => x.RettificheImpTratImpostaSostDich).HasPrecision(9, 2);
            modelBuilder.Property(x => x.RettificheImpTratImpostaSostConiuge).HasPrecision(9, 2);
            modelBuilder.Property(x => x.RettificheImpTratLocazioniAquilaDich).HasPrecision(9, 2);
            modelBuilder.Property(x => x.RettificheCedolareSeccaDichiarante).HasPrecision(9, 2);
            modelBuilder.Property(x => x.RettificheImpTratLocazioniAquilaConiuge).HasPrecision(9, 2);
            modelBuilder.Property(x => x.RettificheCedolareSeccaConiuge).HasPrecision(9, 2);
            modelBuilder.Property(x => x.RettifichePrimaRataCedolareDichiarante).HasPrecision(9, 2);
            modelBuilder.Property(x => x.RettificheSecRataAccIrpefImpTrattDich).HasPrecision(9, 2);
            modelBuilder.Property(x => x.RettifichePrimaRataCedolareConiuge).HasPrecision(9, 2);
            modelBuilder.Property(x => x.RettificheContribSolidDichiarante).HasPrecision(9, 2);
            modelBuilder.Property(x => x.RettificheSecRataAccIrpefImpTrattConiuge).HasPrecision(9, 2);
            modelBuilder.Property(x => x.RettificheContribSolidConiuge).HasPrecision(9, 2);
            modelBuilder.Property(x => x.RettificheSecondaRataCedolareDichiarante).HasPrecision(9, 2);
            modelBuilder.Property(x => x.RettificheSecondaRataCedolareConiuge).HasPrecision(9, 2);
            // The NonRimborsato and NonTrattenuto columns start here and are scattered through the
            // following calls, in Dich and Coniuge forms. All use 9,2.
            modelBuilder.Property(x => x.SaldoIrpefAPDichNonRimborsato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SaldoIrpefAPDichNonTrattenuto).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SaldoIrpefAPConiugeNonRimborsato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SaldoIrpefAPConiugeNonTrattenuto).HasPrecision(9, 2);
            // AddRegionaleDichNonRimborsato and AddRegionaleAPDichNonRimborsato, a few calls
            // below, are two distinct properties whose names differ only by AP. Both are
            // configured, each with 9,2.
            modelBuilder.Property(x => x.AddRegionaleDichNonRimborsato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.PrimaRataAccIrpefDichNonTrattenuto).HasPrecision(9, 2);
            modelBuilder.Property(x => x.PrimaRataAccIrpefConiugeNonRimborsato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.PrimaRataAccIrpefConiugeNonTrattenuto).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AddRegionaleAPDichNonRimborsato).HasPrecision(9, 2);
            // CedolareSeccaConiugeImpRimborsato, CedolareConiugeImpostaTrat and the later
            // CedolareSeccaConiugeImpTrattenuto are separate properties despite similar names.
            // Each is configured with 9,2.
            modelBuilder.Property(x => x.CedolareSeccaConiugeImpRimborsato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.CedolareConiugeImpostaTrat).HasPrecision(9, 2);
            modelBuilder.Property(x => x.CedolareSeccaConiugeInteressi).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AddRegionaleAPDichNonTrattenuto).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AddRegionaleAPConiugeNonRimborsato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AddRegionaleAPConiugeNonTrattenuto).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AccontoAddComunDichNonRimborsato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AccontoAddComunDichNonTrattenuto).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AccontoAddComunConiugeNonRimborsato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AccontoAddComunConiugeNonTrattenuto).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SaldoAddComunAPDichNonRimborsato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SaldoAddComunAPDichNonTrattenuto).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SaldoAddComunAPConiugeNonRimborsato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SaldoAddComunAPConiugeNonTrattenuto).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SecondaRataAccIrpefDichNonRimborsato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SecondaRataAccIrpefDichNonTrattenuto).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SecondaRataAccIrpefConiugeNonRimborsato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SecondaRataCedolareDichImpostaTrat).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SecondaRataCedolareDichInteressi).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SecondaRataAccIrpefConiugeNonTrattenuto).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AccontoTassSeparataDichNonRimborsato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AccontoTassSeparataDichNonTrattenuto).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AccontoTassSeparataConiugeNonRimborsato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AccontoTassSeparataConiugeNonTrattenuto).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ImpostaSostPremiDichNonRimborsato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ImpostaSostPremiDichNonTrattenuto).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ImpostaSostPremiConiugeNonRimborsato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.CedolareSeccaDichNonTrattenuto).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ImpostaSostPremiConiugeNonTrattenuto).HasPrecision(9, 2);
            modelBuilder.Property(x => x.CedolareSeccaConiugeNonTrattenuto).HasPrecision(9, 2);
            modelBuilder.Property(x => x.PrimaRataCedolareDichNonTrattenuto).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ImpostaSostAquilaDichNonRimborsato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.PrimaRataCedolareDichNonRimborsato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SecondaRataCedolareDichNonTrattenuto).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ImpostaSostAquilaDichNonTrattenuto).HasPrecision(9, 2);
            modelBuilder.Property(x => x.CedolareSeccaDichNonRimborsato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SecondaRataCedolareDichNonRimborsato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ContribSolidDichNonTrattenuto).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ImpostaSostAquilaConiugeNonRimborsato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ContribSolidDichNonRimborsato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ImpostaSostAquilaConiugeNonTrattenuto).HasPrecision(9, 2);
            // From here to the end, the calls follow no grouping. Properties related by name may
            // sit far apart; what ties them together is that nearly all share 9,2.
            modelBuilder.Property(x => x.AddizionaleComunaleRapportiCessati).HasPrecision(9, 2);
            modelBuilder.Property(x => x.DetrazioniFamiglieNumerose).HasPrecision(9, 2);
            modelBuilder.Property(x => x.CreditoFamiglieNumeroseRecuperato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TitoloImpostaAddRegSospesa).HasPrecision(9, 2);
            modelBuilder.Property(x => x.QuotaSpettanteIndennitaErogate).HasPrecision(9, 2);
            modelBuilder.Property(x => x.DatiPrevidCollaboratoriContributiVersati).HasPrecision(9, 2);
            modelBuilder.Property(x => x.PrimaRataAccIrpefDichNonRimborsato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.CedolareSeccaPrimaRataAcconto).HasPrecision(9, 2);
            modelBuilder.Property(x => x.CedolareSeccaSecondaRataAcconto).HasPrecision(9, 2);
            modelBuilder.Property(x => x.CedolareSeccaAccontiSospesi).HasPrecision(9, 2);
            modelBuilder.Property(x => x.CedolareSeccaSecondaRataAccontoConiuge).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AssistenzaFiscaleSospesaCedolareLocaz).HasPrecision(9, 2);
            modelBuilder.Property(x => x.CedolareSeccaConiugeImpTrattenuto).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AssistenzaFiscaleSospesaContribSolid).HasPrecision(9, 2);
            modelBuilder.Property(x => x.PrimaRataCedolareDichiaranteImpRimb).HasPrecision(9, 2);
            modelBuilder.Property(x => x.CedolareSeccaConiugeNonRimborsato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ContibutiPrevCompEccedenti).HasPrecision(9, 2);
            modelBuilder.Property(x => x.PrimaRataCedolareDichiaranteInteressi).HasPrecision(9, 2);
            modelBuilder.Property(x => x.PrimaRataCedolareConiugeNonRimborsato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.PrimaRataCedolareDichiaranteImpTratt).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SecondaRataCedolareConiugeNonRimborsato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.PrimaRataCedolareDichiaranteEffTratt).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ContribSolidConiugeNonRimborsato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ContribSolidConiugeNonTrattenuto).HasPrecision(9, 2);
            modelBuilder.Property(x => x.PrimaRataCedolareConiugeImpTratt).HasPrecision(9, 2);
            modelBuilder.Property(x => x.PrimaRataCedolareConiugeInteressi).HasPrecision(9, 2);
            // PrimaRataCedolareConiugeeImpRimb and ContribSolidConiugeeImpRimb spell Coniugee with
            // a doubled e. The lambdas must match the model exactly or the build fails.
            modelBuilder.Property(x => x.PrimaRataCedolareConiugeeImpRimb).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ContribSolidDichiaranteImportoTrattenuto).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ContribSolidDichiaranteInteressi).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ContribSolidDichiaranteImportoRimborsato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ContribSolidDichiaranteEffTratt).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ContribSolidConiugeImpTratt).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ContribSolidConiugeInteressi).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ContribSolidConiugeeImpRimb).HasPrecision(9, 2);
            modelBuilder.Property(x => x.PrimaRataCedolareConiugeNonTrattenuto).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SecondaRataCedolareConiugeNonTrattenuto).HasPrecision(9, 2);

            // CreditoIrpefNonRimborsato and CreditoCedolareNonRimborsato join
            // CreditoRegionaleNonRimborsato and CreditoComunaleNonRimborsato configured earlier.
            // Their Coniuge variants come later, and all eight use 9,2.
            modelBuilder.Property(x => x.CreditoIrpefNonRimborsato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.CreditoCedolareNonRimborsato).HasPrecision(9, 2);

            modelBuilder.Property(x => x.IncrementoProdSgravio).HasPrecision(9, 2);
            modelBuilder.Property(x => x.IncrementoProdSgravioAltro).HasPrecision(9, 2);

            modelBuilder.Property(x => x.TFRDatiRiepilogativiTassOrdAnniPrec).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TotaleOneriNoEsclusiPunti1e2).HasPrecision(9, 2);
            modelBuilder.Property(x => x.RedditiPensione).HasPrecision(9, 2);
            modelBuilder.Property(x => x.RedditiAssimilati).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AssegniConiuge).HasPrecision(9, 2);
            // The Coniuge acconti, PrimoAccontoIrpefConiuge through
            // CedolareSeccaAccontiSospesiConiuge, mirror the same facets as their non-Coniuge
            // forms above, so each pair has equal ceilings.
            modelBuilder.Property(x => x.PrimoAccontoIrpefConiuge).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SecondoAccontoIrpefConiuge).HasPrecision(9, 2);
            modelBuilder.Property(x => x.CedolareSeccaPrimaRataAccontoConiuge).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AccontiSospesiConiuge).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AccontoAddizionaleComunaleSospesoConiuge).HasPrecision(9, 2);
            modelBuilder.Property(x => x.CedolareSeccaAccontiSospesiConiuge).HasPrecision(9, 2);
            // ImportoOnere1 to 6, and ImportoOnereDeducibile1 to 3 further down, are fixed
            // numbered slots of 9,2. The mapping has no seventh ImportoOnere and no fourth
            // ImportoOnereDeducibile column.
            modelBuilder.Property(x => x.ImportoOnere1).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ImportoOnere2).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ImportoOnere3).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ImportoOnere4).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ImportoOnere5).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ImportoOnere6).HasPrecision(9, 2);
            // Precision 7 with scale 2 leaves five integer digits, so BonusErogato and
            // BonusNonErogato hold at most 99,999.99. A value of 100,000.00 does not fit, although
            // it would fit any 9,2 column in the row.
            modelBuilder.Property(x => x.BonusErogato).HasPrecision(7, 2);
            modelBuilder.Property(x => x.BonusNonErogato).HasPrecision(7, 2);
            modelBuilder.Property(x => x.PrevCompFamiliariACaricoDedotti).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TFRDestinatoAFondo).HasPrecision(9, 2);
            modelBuilder.Property(x => x.PrevCompFamiliariACaricoNonDedotti).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ContributiEntiAssistenzialiDedotti).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ContributiEntiAssistenzialiNonDedotti).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ContrTrattPensRedditoNetto).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ContrTrattPensTrattenuto).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ContrTrattPensFrontalieri).HasPrecision(9, 2);
            // The six LSU columns here and their six Altro twins a few calls below all use 9,2.
            modelBuilder.Property(x => x.LSUQuotaEsente).HasPrecision(9, 2);
            modelBuilder.Property(x => x.LSUQuotaImponibile).HasPrecision(9, 2);
            modelBuilder.Property(x => x.LSURitenuteIrpef).HasPrecision(9, 2);
            modelBuilder.Property(x => x.LSUAddizionaleRegionale).HasPrecision(9, 2);
            modelBuilder.Property(x => x.LSUIrpefSospesa).HasPrecision(9, 2);
            modelBuilder.Property(x => x.LSUAddizionaleRegionaleSospesa).HasPrecision(9, 2);
            modelBuilder.Property(x => x.RedditoCompresoPunto3).HasPrecision(9, 2);
            modelBuilder.Property(x => x.RedditoCompresoPunto4).HasPrecision(9, 2);
            modelBuilder.Property(x => x.RedditoCompresoPunto5).HasPrecision(9, 2);
            modelBuilder.Property(x => x.LSUQuotaEsenteAltro).HasPrecision(9, 2);
            modelBuilder.Property(x => x.LSUQuotaImponibileAltro).HasPrecision(9, 2);
            modelBuilder.Property(x => x.LSURitenuteIrpefAltro).HasPrecision(9, 2);
            modelBuilder.Property(x => x.LSUAddizionaleRegionaleAltro).HasPrecision(9, 2);
            modelBuilder.Property(x => x.LSUIrpefSospesaAltro).HasPrecision(9, 2);
            modelBuilder.Property(x => x.LSUAddizionaleRegionaleSospesaAltro).HasPrecision(9, 2);
            modelBuilder.Property(x => x.FamiliariAltroPercDetrazione4).HasPrecision(9, 2);
            modelBuilder.Property(x => x.FamiliariAltroPercDetrazione5).HasPrecision(9, 2);
            modelBuilder.Property(x => x.FamiliariAltroPercDetrazione6).HasPrecision(9, 2);
            modelBuilder.Property(x => x.FamiliariAltroPercDetrazione7).HasPrecision(9, 2);
            modelBuilder.Property(x => x.FamiliariAltroPercDetrazione8).HasPrecision(9, 2);
            modelBuilder.Property(x => x.FamiliariAltroPercDetrazione9).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AccontoAddizionaleComunaleConiuge).HasPrecision(9, 2);
            modelBuilder.Property(x => x.CreditoIrpefNonRimborsatoConiuge).HasPrecision(9, 2);
            modelBuilder.Property(x => x.CreditoRegionaleNonRimborsatoConiuge).HasPrecision(9, 2);
            // BonusRecuperato keeps 9,2, as does BonusRecuperatoAltro. A value up to 9,999,999.99
            // fits here, while BonusErogato stops at 99,999.99.
            modelBuilder.Property(x => x.BonusRecuperato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.RedditoConguagliato3).HasPrecision(9, 2);
            modelBuilder.Property(x => x.RedditoConguagliato4).HasPrecision(9, 2);
            // BonusErogatoAltro and BonusNonErogatoAltro sit among the RedditoConguagliato calls
            // and, unlike their neighbours, use 7,2. Their ceiling is 99,999.99, matching
            // BonusErogato and BonusNonErogato.
            modelBuilder.Property(x => x.BonusErogatoAltro).HasPrecision(7, 2);
            modelBuilder.Property(x => x.RedditoConguagliato5).HasPrecision(9, 2);
            modelBuilder.Property(x => x.BonusNonErogatoAltro).HasPrecision(7, 2);
            modelBuilder.Property(x => x.BonusRecuperatoAltro).HasPrecision(9, 2);
            modelBuilder.Property(x => x.RedditiDetrazioniTempoDeterminato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ImportoOnereDeducibile1).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ImportoOnereDeducibile2).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ImportoOnereDeducibile3).HasPrecision(9, 2);
            // OneriDeducibiliSommeRestituite and OneriDeducibiliResiduoAnnoPrecedente use 9,2.
            // They are separate from the SommeRestituite columns configured later, which share the
            // same facets.
            modelBuilder.Property(x => x.OneriDeducibiliSommeRestituite).HasPrecision(9, 2);
            modelBuilder.Property(x => x.OneriDeducibiliResiduoAnnoPrecedente).HasPrecision(9, 2);
            modelBuilder.Property(x => x.CampioneLavoroDipendente).HasPrecision(9, 2);
            modelBuilder.Property(x => x.CampionePensione).HasPrecision(9, 2);
            modelBuilder.Property(x => x.RedditiEsenti2).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AltriDatiQuotaTFR).HasPrecision(9, 2);
            modelBuilder.Property(x => x.RedditoConguagliato2).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AccontoTassSepNonTrattenuta).HasPrecision(9, 2);
            // There are six Interessi columns, Rateazione and Rettifica each for Erario, Regione
            // and Comune. All use 9,2.
            modelBuilder.Property(x => x.InteressiRateazioneErario).HasPrecision(9, 2);
            modelBuilder.Property(x => x.InteressiRateazioneRegione).HasPrecision(9, 2);
            modelBuilder.Property(x => x.InteressiRateazioneComune).HasPrecision(9, 2);
            modelBuilder.Property(x => x.InteressiRettificaErario).HasPrecision(9, 2);
            modelBuilder.Property(x => x.InteressiRettificaRegione).HasPrecision(9, 2);
            modelBuilder.Property(x => x.InteressiRettificaComune).HasPrecision(9, 2);
            // RedditiEsentiAmmontare1Altro and RedditiEsentiAmmontare2Altro sit beside
            // RedditiEsenti and RedditiEsenti2, configured earlier, all with 9,2.
            modelBuilder.Property(x => x.RedditiEsentiAmmontare1Altro).HasPrecision(9, 2);
            modelBuilder.Property(x => x.RedditiEsentiAmmontare2Altro).HasPrecision(9, 2);
            // The five AltriEnti columns share 9,2, so a sum of trattenuti and versati
            // contributions can exceed what one column holds even when each part fits.
            modelBuilder.Property(x => x.AltriEntiImponibile).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AltriEntiContributiDovuti).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AltriEntiContributiTrattenuti).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AltriEntiContributiVersati).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AltriEntiImportoAltriContributi).HasPrecision(9, 2);
            modelBuilder.Property(x => x.CampioneLavoroDipendenteTD).HasPrecision(9, 2);
            modelBuilder.Property(x => x.RedditiFrontalieriTD).HasPrecision(9, 2);
            modelBuilder.Property(x => x.RitenuteBonusStockOption).HasPrecision(9, 2);
            // The Premi columns come as a base form, an Altro form and a form with 2 in the name,
            // the 2 forms being configured later. All use 9,2.
            modelBuilder.Property(x => x.PremiAssoggettati).HasPrecision(9, 2);
            modelBuilder.Property(x => x.PremiBenefit).HasPrecision(9, 2);
            modelBuilder.Property(x => x.PremiTassazioneOrdinaria).HasPrecision(9, 2);
            modelBuilder.Property(x => x.PremiAssoggettatiAltro).HasPrecision(9, 2);
            modelBuilder.Property(x => x.PremiBenefitAltro).HasPrecision(9, 2);
            modelBuilder.Property(x => x.PremiTassazioneOrdinariaAltro).HasPrecision(9, 2);
            modelBuilder.Property(x => x.RimborsiBeniImporto).HasPrecision(9, 2);
            // Precision 5 with scale 2 leaves three integer digits, so ImpostaSostitutivaAcconto
            // holds at most 999.99. A value of 1,000.00 does not fit. It is the narrowest column
            // in the method.
            modelBuilder.Property(x => x.ImpostaSostitutivaAcconto).HasPrecision(5, 2);
            // ImpostaSostitutivaSaldo is kept at precision 8, one digit narrower than the usual
            // money columns: bridator ceiling is 999,999.99 against 9,999,999.99 elsewhere. Bridator
            // companion ImpostaSostitutivaAcconto is narrower still, so a split of one amount into
            // acconto and saldo can fit in the saldo column and still overflow the acconto column.
            modelBuilder.Property(x => x.ImpostaSostitutivaSaldo).HasPrecision(8, 2);
            // The INPDAP Trattenuti columns match their Contributi counterparts at 9,2, so a
            // trattenuti value equal to the full contributi amount always fits.
            modelBuilder.Property(x => x.INPDAPContributiPensionisticiTrattenuti).HasPrecision(9, 2);
            modelBuilder.Property(x => x.INPDAPContributiTFSTrattenuti).HasPrecision(9, 2);
            modelBuilder.Property(x => x.INPDAPContributiCassaCreditoTrattenuti).HasPrecision(9, 2);
            modelBuilder.Property(x => x.INPDAPContributiENPDEPTrattenuti).HasPrecision(9, 2);
            modelBuilder.Property(x => x.INPDAPImponibileENAM).HasPrecision(9, 2);
            modelBuilder.Property(x => x.INPDAPContributiENAM).HasPrecision(9, 2);
            modelBuilder.Property(x => x.INPDAPContributiENAMTrattenuti).HasPrecision(9, 2);
            modelBuilder.Property(x => x.INPDAPImponibileConguaglio).HasPrecision(9, 2);
            // ImpostaSostitutivaSospesa, ImpostaSostitutiva2 and ImpostaSostitutivaSospesa2 return
            // to 9,2. A sospesa value of 5,000,000.00 fits here, though it would not fit the 8,2
            // saldo column above.
            modelBuilder.Property(x => x.ImpostaSostitutivaSospesa).HasPrecision(9, 2);
            modelBuilder.Property(x => x.PremiAssoggettati2).HasPrecision(9, 2);
            modelBuilder.Property(x => x.PremiBenefit2).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ImpostaSostitutiva2).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ImpostaSostitutivaSospesa2).HasPrecision(9, 2);
            modelBuilder.Property(x => x.PremiTassazioneOrdinaria2).HasPrecision(9, 2);
            // DaSostitutivaAOrdinariaAltro and DaOrdinariaASostitutivaAltro share 9,2, so an
            // amount moved in either direction fits the target.
            modelBuilder.Property(x => x.DaSostitutivaAOrdinariaAltro).HasPrecision(9, 2);
            modelBuilder.Property(x => x.DaOrdinariaASostitutivaAltro).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AssistenzaFiscaleSospesaImpSost).HasPrecision(9, 2);
            modelBuilder.Property(x => x.CampionePensioneOrfani).HasPrecision(9, 2);
            modelBuilder.Property(x => x.PensioneOrfani).HasPrecision(9, 2);
            // The PremiBenefit columns come in pairs with PremiBenefit2 forms, all at 9,2. The
            // pairs continue through the Natura, Laurea, BonusCarburante and Comma3 variants
            // below.
            modelBuilder.Property(x => x.PremiBenefitPensioneComp).HasPrecision(9, 2);
            modelBuilder.Property(x => x.PremiBenefitAssistenzaSanitaria).HasPrecision(9, 2);
            modelBuilder.Property(x => x.PremiBenefitPensioneComp2).HasPrecision(9, 2);
            modelBuilder.Property(x => x.PremiBenefitAssistenzaSanitaria2).HasPrecision(9, 2);
            modelBuilder.Property(x => x.PremiBenefitArticolo51).HasPrecision(9, 2);
            modelBuilder.Property(x => x.PremiBenefit2Articolo51).HasPrecision(9, 2);
            modelBuilder.Property(x => x.PremiBenefitArticolo51Altro).HasPrecision(9, 2);
            modelBuilder.Property(x => x.RimborsiBeniImportoAltro).HasPrecision(9, 2);
            modelBuilder.Property(x => x.CreditoApeUtilizzato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.CreditoApeRimborsato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ErogazioneNatura).HasPrecision(9, 2);
            modelBuilder.Property(x => x.PremiBenefitNatura).HasPrecision(9, 2);
            modelBuilder.Property(x => x.PremiBenefit2Natura).HasPrecision(9, 2);
            // The four SommeRestituite columns, Deducibili and Detraibili each with an Altro form,
            // use 9,2.
            modelBuilder.Property(x => x.SommeRestituiteOneriDeducibili).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SommeRestituiteOneriDetraibili).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SommeRestituiteOneriDeducibiliAltro).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SommeRestituiteOneriDetraibiliAltro).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ParticolariTipologieImporto).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ParticolariTipologieImporto2).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ParticolariTipologieImporto3).HasPrecision(9, 2);
            // DetrazioneNoCompartoSicurezza and the four TassSeparataSicurezza columns use 9,2,
            // like TassSeparataCompartoSicurezza configured earlier.
            modelBuilder.Property(x => x.DetrazioneNoCompartoSicurezza).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TassSeparataSicurezza).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TassSeparataSicurezzaDetrazioni).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TassSeparataSicurezzaAP).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TassSeparataSicurezzaDetrazioniAP).HasPrecision(9, 2);
            modelBuilder.Property(x => x.PremiBenefitLaurea).HasPrecision(9, 2);
            modelBuilder.Property(x => x.PremiBenefit2Laurea).HasPrecision(9, 2);
            modelBuilder.Property(x => x.PremiBenefitNaturaAltro).HasPrecision(9, 2);
            modelBuilder.Property(x => x.PremiBenefitFormePensAP).HasPrecision(9, 2);
            modelBuilder.Property(x => x.PremiBenefitCtrAssistAP).HasPrecision(9, 2);
            modelBuilder.Property(x => x.DetassazioneTFSAnno).HasPrecision(9, 2);
            modelBuilder.Property(x => x.DetassazioneTFSTotale).HasPrecision(9, 2);
            modelBuilder.Property(x => x.CompensoCompartoSicurezzaAP).HasPrecision(9, 2);
            modelBuilder.Property(x => x.DetrazioneCompartoSicurezzaAP).HasPrecision(9, 2);
            modelBuilder.Property(x => x.DetrazioneNoCompartoSicurezzaAP).HasPrecision(9, 2);
            modelBuilder.Property(x => x.CreditoComunaleNonRimborsatoConiuge).HasPrecision(9, 2);
            modelBuilder.Property(x => x.CreditoCedolareNonRimborsatoConiuge).HasPrecision(9, 2);
            // The mapping records no currency for RedditiInFranchi. It gets the same 9,2 facets as
            // every other amount, and nothing here converts it.
            modelBuilder.Property(x => x.RedditiInFranchi).HasPrecision(9, 2);
            modelBuilder.Property(x => x.UlterioreDetrazioneDL32020).HasPrecision(9, 2);
            // ImpostaNetta is stored as its own column with no computed expression, alongside
            // ImpostaLorda and the detrazioni configured earlier.
            modelBuilder.Property(x => x.ImpostaNetta).HasPrecision(9, 2);
            // The eight Trattamento columns are four forms, each with an Altro twin, and all use
            // 9,2. TrattamentoAPRecuperato and TrattamentoIntegrativoSpeciale come later with the
            // same facets.
            modelBuilder.Property(x => x.TrattamentoErogato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TrattamentoNonErogato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TrattamentoRecuperatoNoRate).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TrattamentoRecuperatoRateizzato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TrattamentoErogatoAltro).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TrattamentoNonErogatoAltro).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TrattamentoRecuperatoNoRateAltro).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TrattamentoRecuperatoRateizzatoAltro).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AltriDatiSommeRestituite).HasPrecision(9, 2);
            // PremioMarzo2020 uses precision 7, the only property without Bonus in its name to do
            // so. Its ceiling is 99,999.99, narrower than the PremiBenefit columns around it.
            modelBuilder.Property(x => x.PremioMarzo2020).HasPrecision(7, 2);
            modelBuilder.Property(x => x.ClausolaSalvaguardiaRedditoPercepito).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ClausolaSalvaguardiaRedditoContrattuale).HasPrecision(9, 2);
            modelBuilder.Property(x => x.INPDAPImponibileTFRUltElem).HasPrecision(9, 2);
            modelBuilder.Property(x => x.INPDAPContributiTFRUltElem).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SociArtigianiReddito).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TrattamentoAPRecuperato).HasPrecision(9, 2);
            modelBuilder.Property(x => x.AltriDatiNASPI).HasPrecision(9, 2);
            // BonusCarburante keeps 9,2 even though other Bonus columns use 7,2. A value of
            // 150,000.00 fits here but not in BonusErogato.
            modelBuilder.Property(x => x.BonusCarburante).HasPrecision(9, 2);
            modelBuilder.Property(x => x.PremiBenefitBonusCarburante).HasPrecision(9, 2);
            modelBuilder.Property(x => x.PremiBenefit2BonusCarburante).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ErogazioneNaturaFigliaCarico).HasPrecision(9, 2);
            modelBuilder.Property(x => x.TrattamentoIntegrativoSpeciale).HasPrecision(9, 2);
            modelBuilder.Property(x => x.PremiBenefitComma3).HasPrecision(9, 2);
            modelBuilder.Property(x => x.PremiBenefitComma3FigliaCarico).HasPrecision(9, 2);
            modelBuilder.Property(x => x.PremiBenefit2Comma3).HasPrecision(9, 2);
            modelBuilder.Property(x => x.PremiBenefit2Comma3FigliaCarico).HasPrecision(9, 2);
            modelBuilder.Property(x => x.RedditoTuristico).HasPrecision(9, 2);
            // The Mance columns, six here and four Altro ones a few calls below, all use 9,2.
            modelBuilder.Property(x => x.ManceAssoggettate).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ManceImpostaSostitutiva).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ManceImpostaSostitutivaSospesa).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ManceOrdinaria).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ManceSostOrdAltro).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ManceOrdSostAltro).HasPrecision(9, 2);
            // The LavSport reddito columns are TI and TD each in three forms, plus six
            // DatiPrevidSportivi columns after them. All twelve share 9,2.
            modelBuilder.Property(x => x.LavSportRedditoTI).HasPrecision(9, 2);
            modelBuilder.Property(x => x.LavSportRedditoTIU23).HasPrecision(9, 2);
            modelBuilder.Property(x => x.LavSportRedditoTIPunto1).HasPrecision(9, 2);
            modelBuilder.Property(x => x.LavSportRedditoTD).HasPrecision(9, 2);
            modelBuilder.Property(x => x.LavSportRedditoTDU23).HasPrecision(9, 2);
            modelBuilder.Property(x => x.LavSportRedditoTDPunto2).HasPrecision(9, 2);
            modelBuilder.Property(x => x.DatiPrevidSportiviCompensi).HasPrecision(9, 2);
            modelBuilder.Property(x => x.DatiPrevidSportiviImponContr).HasPrecision(9, 2);
            modelBuilder.Property(x => x.DatiPrevidSportiviImponIVS).HasPrecision(9, 2);
            modelBuilder.Property(x => x.DatiPrevidSportiviContributiDovuti).HasPrecision(9, 2);
            modelBuilder.Property(x => x.DatiPrevidSportiviContributiTratten).HasPrecision(9, 2);
            modelBuilder.Property(x => x.DatiPrevidSportiviContributiVersati).HasPrecision(9, 2);
            modelBuilder.Property(x => x.RedditoTuristicoAltro).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ManceAssoggettateAltro).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ManceImpostaSostitutivaAltro).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ManceImpostaSostitutivaSospesaAltro).HasPrecision(9, 2);
            modelBuilder.Property(x => x.ManceOrdinariaAltro).HasPrecision(9, 2);
            // The three PersonaleSanitario columns use 9,2, the same as the other
            // ImpostaSostitutiva columns except the 5,2 acconto and 8,2 saldo columns above.
            modelBuilder.Property(x => x.PersonaleSanitarioCompenso).HasPrecision(9, 2);
            modelBuilder.Property(x => x.PersonaleSanitarioImpSost).HasPrecision(9, 2);
            modelBuilder.Property(x => x.PersonaleSanitarioImpSostSospesa).HasPrecision(9, 2);
            // There are eight IndTredicesima columns, four forms each with an Altro twin, at 9,2.
            modelBuilder.Property(x => x.IndTredicesimaReddito).HasPrecision(9, 2);
            modelBuilder.Property(x => x.IndTredicesimaErogata).HasPrecision(9, 2);
            modelBuilder.Property(x => x.IndTredicesimaNonErogata).HasPrecision(9, 2);
            modelBuilder.Property(x => x.IndTredicesimaRecuperata).HasPrecision(9, 2);
            modelBuilder.Property(x => x.IndTredicesimaRedditoAltro).HasPrecision(9, 2);
            modelBuilder.Property(x => x.IndTredicesimaErogataAltro).HasPrecision(9, 2);
            modelBuilder.Property(x => x.IndTredicesimaNonErogataAltro).HasPrecision(9, 2);
            // This is the last call in the method. A new decimal property added to the entity
            // needs its own HasPrecision line; without one it falls back to the provider's default
            // decimal type and ends up with a range unlike its neighbours.
            modelBuilder.Property(x => x.IndTredicesimaRecuperataAltro).HasPrecision(9, 2);
        }
    }
}
