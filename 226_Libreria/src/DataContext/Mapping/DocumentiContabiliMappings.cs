using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;
using Libreria;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;


namespace Libreria.DataContext.Mapping
{
    public class qualificheenti : IEntityTypeConfiguration<Libreria.Model.qualificheenti>
    {
        /// <summary>
        /// Whether each relationship is required comes from the nullability of bridator foreign key
        /// property. A non-nullable key makes the link required, and EF Core then defaults to
        /// cascade delete from the parent.
        /// </summary>
        public void Configure(EntityTypeBuilder<Libreria.Model.qualificheenti> modelBuilder)
        {
            modelBuilder.HasOne(z => z.qualifiche).WithMany(z => z.qualificheenti).HasForeignKey(z => z.IdQualifica);
            modelBuilder.HasOne(z => z.ritenuteenti).WithMany(z => z.qualificheenti).HasForeignKey(z => z.IdRitenuta);            
        }
    }


    public class raccordihotel : IEntityTypeConfiguration<Libreria.Model.raccordihotel>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.raccordihotel> modelBuilder)
        {
            // Every link here points to an optional or required parent according to bridator key
            // property's nullability. Deleting a parent row follows EF Core's default delete
            // behavior for that case.
            modelBuilder.HasOne(z => z.strutturericettive).WithMany(z => z.raccordihotel).HasForeignKey(z => z.IdStrutturaRicettiva);
            modelBuilder.HasOne(z => z.aziendeappaltocommessa).WithMany(z => z.raccordihotel).HasForeignKey(z => z.IdAppaltoCommessa);
            modelBuilder.HasOne(z => z.aziendecantieri).WithMany(z => z.raccordihotel).HasForeignKey(z => z.IdCantiere);
            modelBuilder.HasOne(z => z.centricosto).WithMany(z => z.raccordihotel).HasForeignKey(z => z.IdCentroCosto);
            // The accounts table is referenced six times from this entity, so each foreign key is
            // paired with bridator own navigation on both sides. Without the explicit pairing, EF Core
            // cannot tell which inverse collection belongs to which key and fails while building
            // the model.
            modelBuilder.HasOne(z => z.schedecontabili_IdSottocontoSoggiorno).WithMany(z => z.raccordihotel_IdSottocontoSoggiorno).HasForeignKey(z => z.IdSottocontoSoggiorno);
            modelBuilder.HasOne(z => z.schedecontabili_IdSottocontoTaxSoggiorno).WithMany(z => z.raccordihotel_IdSottocontoTaxSoggiorno).HasForeignKey(z => z.IdSottocontoTaxSoggiorno);
            // This links to the warehouse document used for the stock unload.
            modelBuilder.HasOne(z => z.documentimagazzino).WithMany(z => z.raccordihotel).HasForeignKey(z => z.IdDocumentoMagazzinoScarico);
            modelBuilder.HasOne(z => z.schedecontabili_IdSottocontoColazione).WithMany(z => z.raccordihotel_IdSottocontoColazione).HasForeignKey(z => z.IdSottocontoColazione);
            modelBuilder.HasOne(z => z.schedecontabili_IdSottocontoPranzo).WithMany(z => z.raccordihotel_IdSottocontoPranzo).HasForeignKey(z => z.IdSottocontoPranzo);
            modelBuilder.HasOne(z => z.schedecontabili_IdSottocontoCena).WithMany(z => z.raccordihotel_IdSottocontoCena).HasForeignKey(z => z.IdSottocontoCena);
            modelBuilder.HasOne(z => z.schedecontabili_IdSottocontoOmaggio).WithMany(z => z.raccordihotel_IdSottocontoOmaggio).HasForeignKey(z => z.IdSottocontoOmaggio);
            

            // This relationship is also configured from the document side. Both sides name the
            // same navigations and the same IdRaccordoHotel key, so EF Core merges them into one
            // relationship. If either side is changed alone, they drift apart and the model either
            // gets a second relationship or fails to build.
            modelBuilder.HasMany(z => z.raccordihoteldocumenti).WithOne(z => z.raccordihotel).HasForeignKey(z => z.IdRaccordoHotel);
            // This must stay consistent with the relationship configured in the line movements
            // mapping, for the same reason as the documents relationship above.
            modelBuilder.HasMany(z => z.raccordihotelmovimenti).WithOne(z => z.raccordihotel).HasForeignKey(z => z.IdRaccordoHotel);
        }
    }


    public class raccordihoteldocumenti : IEntityTypeConfiguration<Libreria.Model.raccordihoteldocumenti>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.raccordihoteldocumenti> modelBuilder)
        {
            modelBuilder.HasOne(z => z.raccordihotel).WithMany(z => z.raccordihoteldocumenti).HasForeignKey(z => z.IdRaccordoHotel);
            modelBuilder.HasOne(z => z.causalicontabili).WithMany(z => z.raccordihoteldocumenti).HasForeignKey(z => z.IdCausaleContabile);
        }
    }


     public class raccordihotelmovimenti : IEntityTypeConfiguration<Libreria.Model.raccordihotelmovimenti>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.raccordihotelmovimenti> modelBuilder)
        {
            modelBuilder.HasOne(z => z.raccordihotel).WithMany(z => z.raccordihotelmovimenti).HasForeignKey(z => z.IdRaccordoHotel);
            modelBuilder.HasOne(z => z.articoli).WithMany(z => z.raccordihotelmovimenti).HasForeignKey(z => z.IdArticolo);
            modelBuilder.HasOne(z => z.reparti).WithMany(z => z.raccordihotelmovimenti).HasForeignKey(z => z.IdReparto);
            modelBuilder.HasOne(z => z.risorse).WithMany(z => z.raccordihotelmovimenti).HasForeignKey(z => z.IdRisorse);
            modelBuilder.HasOne(z => z.tipiincassi).WithMany(z => z.raccordihotelmovimenti).HasForeignKey(z => z.IdTipoIncasso);
            modelBuilder.HasOne(z => z.gruppimerce).WithMany(z => z.raccordihotelmovimenti).HasForeignKey(z => z.IdGruppoMerceologico);
            modelBuilder.HasOne(z => z.schedecontabili).WithMany(z => z.raccordihotelmovimenti).HasForeignKey(z => z.IdSottoconto);
            modelBuilder.HasOne(z => z.aziendeappaltocommessa).WithMany(z => z.raccordihotelmovimenti).HasForeignKey(z => z.IdAppaltoCommessa);
            modelBuilder.HasOne(z => z.aziendecantieri).WithMany(z => z.raccordihotelmovimenti).HasForeignKey(z => z.IdCantiere);
            modelBuilder.HasOne(z => z.centricosto).WithMany(z => z.raccordihotelmovimenti).HasForeignKey(z => z.IdCentroCosto);
            modelBuilder.HasOne(z => z.unitamisure).WithMany(z => z.raccordihotelmovimenti).HasForeignKey(z => z.IdUMScarico);
            modelBuilder.HasOne(z => z.deposito).WithMany(z => z.raccordihotelmovimenti).HasForeignKey(z => z.IdDepositoScarico);
            // CodiceIva is matched against the VAT code's primary key, because no other principal
            // key is given. Bridator type must therefore match that key.
            modelBuilder.HasOne(z => z.codiciiva).WithMany(z => z.raccordihotelmovimenti).HasForeignKey(z => z.CodiceIva);
            // This is a second link to the items table, alongside IdArticolo. It keeps bridator own
            // pair of navigations, so both keys can point to different items on the same line.
            modelBuilder.HasOne(z => z.articoli_IdArticoloAcquisizione).WithMany(z => z.raccordihotelmovimenti_IdArticoloAcquisizione).HasForeignKey(z => z.IdArticoloAcquisizione);




        }
    }



    public class raccorditassonomia : IEntityTypeConfiguration<Libreria.Model.raccorditassonomia>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.raccorditassonomia> modelBuilder)
        {
            modelBuilder.HasOne(z => z.settoriattivita).WithMany(z => z.raccorditassonomia).HasForeignKey(z => z.IdSettoreAttivita);
            modelBuilder.HasOne(z => z.schedecontabili).WithMany(z => z.raccorditassonomia).HasForeignKey(z => z.IdSchedaContabile);
        }
    }

    public class raccordocp : IEntityTypeConfiguration<Libreria.Model.raccordocp>
    {
        /// <summary>
        /// No relationships are declared here, so only EF Core conventions apply to this entity.
        /// </summary>
        public void Configure(EntityTypeBuilder<Libreria.Model.raccordocp> modelBuilder)
        {
            
        }
    }

    public class raccordoredditi : IEntityTypeConfiguration<Libreria.Model.raccordoredditi>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.raccordoredditi> modelBuilder)
        {
            modelBuilder.HasOne(z => z.schedecontabili).WithMany(z => z.raccordoredditi).HasForeignKey(z => z.IdSchedaContabile);
            // CodiceIva is matched against the VAT code's primary key, as in the line movements
            // mapping.
            modelBuilder.HasOne(z => z.codiciiva).WithMany(z => z.raccordoredditi).HasForeignKey(z => z.CodiceIva);
            modelBuilder.HasOne(z => z.settoriattivita).WithMany(z => z.raccordoredditi).HasForeignKey(z => z.IdSettoreAttivita);

       
        }
    }


    public class raggruppamentoarticoli : IEntityTypeConfiguration<Libreria.Model.raggruppamentoarticoli>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.raggruppamentoarticoli> modelBuilder)
        {
            // The agents point to an item grouping through IdRaggruppamentoArticoli. Bridator detail
            // rows use IdRaggruppamento instead, so the two key names are not interchangeable.
            modelBuilder.HasMany(z => z.agenti).WithOne(z => z.raggruppamentoarticoli).HasForeignKey(z => z.IdRaggruppamentoArticoli);
            modelBuilder.HasMany(z => z.raggruppamentoarticolidettaglio).WithOne(z => z.raggruppamentoarticoli).HasForeignKey(z => z.IdRaggruppamento);
        }
    }

    public class raggruppamentoarticolidettaglio: IEntityTypeConfiguration<Libreria.Model.raggruppamentoarticolidettaglio>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.raggruppamentoarticolidettaglio> modelBuilder)
        {
            // This mirrors the HasMany in the grouping mapping. Both must keep the same key and
            // navigations.
            modelBuilder.HasOne(z => z.raggruppamentoarticoli).WithMany(z => z.raggruppamentoarticolidettaglio).HasForeignKey(z => z.IdRaggruppamento);
            // A detail row may reference an item, a product group, or both. The mapping puts no
            // rule on which of them is set.
            modelBuilder.HasOne(z => z.articoli).WithMany(z => z.raggruppamentoarticolidettaglio).HasForeignKey(z => z.IdArticolo);
            modelBuilder.HasOne(z => z.gruppimerce).WithMany(z => z.raggruppamentoarticolidettaglio).HasForeignKey(z => z.IdGruppoMerceologico);
        }
    }

  
}
