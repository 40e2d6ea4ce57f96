/*
 * Declares Entity Framework Core model configuration for seven entity types. Each class implements
 * IEntityTypeConfiguration, and its Configure method wires one-to-many relations to named
 * navigations and foreign keys and sets decimal precision and scale on some properties. Several
 * relations are declared from both ends, for example prezzinettiperiodi to prezzinettiarticoli and
 * primanota to primanotaconti. Both statements must name the same navigation pair and foreign key
 * so EF treats them as one relation and not two conflicting ones.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using System.Linq.Expressions;
using Libreria.Model;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Each row references a period, an article and a unit, and owns a collection of
    /// prezzinettiscaglioni rows through IdPrezziNettiArticoli.
    /// </summary>
    public class prezzinettiarticoli : IEntityTypeConfiguration<Model.prezzinettiarticoli>
    {
        public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Model.prezzinettiarticoli> modelBuilder)
        {
            // The prezzinettiperiodi configuration repeats this relation from the other end. If a
            // navigation or key is renamed here, the change must be made there too.
            modelBuilder.HasOne(z => z.prezzinettiperiodi).WithMany(z => z.prezzinettiarticoli).HasForeignKey(z => z.IdPrezziNettiPeriodo);
            modelBuilder.HasOne(z => z.articoli).WithMany(z => z.prezzinettiarticoli).HasForeignKey(z => z.IdArticolo);
            // Three relations point at the tagliecoloritb type, so each navigation is paired with
            // bridator own inverse collection and foreign key. Convention alone cannot tell same-typed
            // relations apart.
            modelBuilder.HasOne(z => z.tagliecoloritb_IdRaggruppamentoTaglie).WithMany(z => z.prezzinettiarticoli_IdRaggruppamentoTaglie).HasForeignKey(z => z.IdRaggruppamentoTaglie);
            modelBuilder.HasOne(z => z.tagliecoloritb_IdColore).WithMany(z => z.prezzinettiarticoli_IdColore).HasForeignKey(z => z.IdColore);
            modelBuilder.HasOne(z => z.tagliecoloritb_tcTagliaSovrapprezzo).WithMany(z => z.prezzinettiarticoli_tcTagliaSovrapprezzo).HasForeignKey(z => z.tcTagliaSovrapprezzo);
            modelBuilder.HasOne(z => z.unitamisure).WithMany(z => z.prezzinettiarticoli).HasForeignKey(z => z.IdUnitaMisura);
            // This is the inverse of the relation that prezzinettiscaglioni declares. It uses the
            // same key and navigation pair, so both declarations describe one relation.
            modelBuilder.HasMany(z => z.prezzinettiscaglioni).WithOne(z => z.prezzinettiarticoli).HasForeignKey(z => z.IdPrezziNettiArticoli);

            // Precision 12 with scale 5 leaves 7 digits before the decimal point, so the largest
            // magnitude is 9999999.99999.
            modelBuilder.Property(x => x.tcSovraprezzo).HasPrecision(12, 5);
        }
    }

    /// <summary>
    /// This entity sits between prezzinetti and prezzinettiarticoli. It is the dependent of the
    /// first relation and the principal of the second.
    /// </summary>
    public class prezzinettiperiodi : IEntityTypeConfiguration<Model.prezzinettiperiodi>
    {
        public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Model.prezzinettiperiodi> modelBuilder)
        {
            modelBuilder.HasOne(z => z.prezzinetti).WithMany(z => z.prezzinettiperiodi).HasForeignKey(z => z.IdPrezziNetti);
            modelBuilder.HasMany(z => z.prezzinettiarticoli).WithOne(z => z.prezzinettiperiodi).HasForeignKey(z => z.IdPrezziNettiPeriodo);
        }
    }

    /// <summary>
    /// QuantitaScaglione and PrezzoScaglione get different precisions because each HasPrecision
    /// call applies only to its own column.
    /// </summary>
    public class prezzinettiscaglioni : IEntityTypeConfiguration<Model.prezzinettiscaglioni>
    {
        public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Model.prezzinettiscaglioni> modelBuilder)
        {
            modelBuilder.HasOne(z => z.prezzinettiarticoli).WithMany(z => z.prezzinettiscaglioni).HasForeignKey(z => z.IdPrezziNettiArticoli);

            modelBuilder.Property(x => x.QuantitaScaglione).HasPrecision(12, 5);
            // Precision 15 with scale 6 allows 9 integer digits, up to 999999999.999999, which is
            // wider than the 12,5 used for QuantitaScaglione.
            modelBuilder.Property(x => x.PrezzoScaglione).HasPrecision(15, 6);
        }
    }

    /// <summary>
    /// primanota is the principal for most of the other types configured here, and it is also a
    /// dependent of seven lookup entities.
    /// </summary>
    public class primanota : IEntityTypeConfiguration<Model.primanota>
    {
        public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Model.primanota> modelBuilder)
        {
            modelBuilder.HasOne(z => z.aziende).WithMany(z => z.primanota).HasForeignKey(z => z.IdAzienda);
            modelBuilder.HasOne(z => z.aziendeattivita).WithMany(z => z.primanota).HasForeignKey(z => z.IdAttivita);
            modelBuilder.HasOne(z => z.causalicontabili).WithMany(z => z.primanota).HasForeignKey(z => z.IdCausaleContabile);
            modelBuilder.HasOne(z => z.centricosto).WithMany(z => z.primanota).HasForeignKey(z => z.IdCentrocosto);
            modelBuilder.HasOne(z => z.aziendeappaltocommessa).WithMany(z => z.primanota).HasForeignKey(z => z.IdAppaltoCommessa);
            modelBuilder.HasOne(z => z.aziendecantieri).WithMany(z => z.primanota).HasForeignKey(z => z.IdCantiere);
            // Unlike the Id-named keys above, CodicePagamento is the foreign key here. Its type
            // must be compatible with the key of tipipagamenti that it points to.
            modelBuilder.HasOne(z => z.tipipagamenti).WithMany(z => z.primanota).HasForeignKey(z => z.CodicePagamento);

            modelBuilder.HasMany(z => z.movimentimagazzino).WithOne(z => z.primanota).HasForeignKey(z => z.IdPrimaNota);
            // A second relation to movimentimagazzino, separate from IdPrimaNota above. Bridator
            // navigations are named after bridator key so the two stay distinct.
            modelBuilder.HasMany(z => z.movimentimagazzino_IdPrimaNotaIncassoPagamento).WithOne(z => z.primanota_IdPrimaNotaIncassoPagamento).HasForeignKey(z => z.IdPrimaNotaIncassoPagamento);

            modelBuilder.HasMany(z => z.partite).WithOne(z => z.primanota).HasForeignKey(z => z.IdPrimaNota);
            // partitescadenze links back through IdPrimaNotaInsoluto rather than IdPrimaNota. Its
            // primanota navigation follows that column only.
            modelBuilder.HasMany(z => z.partitescadenze).WithOne(z => z.primanota).HasForeignKey(z => z.IdPrimaNotaInsoluto);

            modelBuilder.HasMany(z => z.primanotaconti).WithOne(z => z.primanota).HasForeignKey(z => z.IdPrimaNota);
            modelBuilder.HasMany(z => z.primanotaiva).WithOne(z => z.primanota).HasForeignKey(z => z.IdPrimaNota);

            modelBuilder.HasMany(z => z.certificazioni).WithOne(z => z.primanota).HasForeignKey(z => z.IdPrimaNota);

            // These three relations all point at distintaeffetti, each through a different key.
            // Each has its own collection and back-reference, so one distintaeffetti row can
            // reference up to three different primanota rows.
            modelBuilder.HasMany(z => z.distintaeffetti_IdPrimaNotaPresentazione).WithOne(z => z.primanota_IdPrimaNotaPresentazione).HasForeignKey(z => z.IdPrimaNotaPresentazione);
            modelBuilder.HasMany(z => z.distintaeffetti_IdPrimaNotaIncasso).WithOne(z => z.primanota_IdPrimaNotaIncasso).HasForeignKey(z => z.IdPrimaNotaIncasso);
            modelBuilder.HasMany(z => z.distintaeffetti_IdPrimaNotaAccredito).WithOne(z => z.primanota_IdPrimaNotaAccredito).HasForeignKey(z => z.IdPrimaNotaAccredito);

            modelBuilder.HasMany(z => z.intrastat).WithOne(z => z.primanota).HasForeignKey(z => z.IdPrimaNota);
            modelBuilder.HasMany(z => z.rateirisconti).WithOne(z => z.primanota).HasForeignKey(z => z.IdPrimaNota); 
            modelBuilder.HasMany(z => z.cespitianagrafica).WithOne(z => z.primanota).HasForeignKey(z => z.IdPrimaNota);
            modelBuilder.HasMany(z => z.cespitimovimenti).WithOne(z => z.primanota).HasForeignKey(z => z.IdPrimaNota);
            modelBuilder.HasMany(z => z.primanotadettagliofe).WithOne(z => z.primanota).HasForeignKey(z => z.IdPrimaNota);

            // Precision 10 with scale 2 gives magnitudes up to 99999999.99. The line amounts in
            // primanotaconti use the same 10,2.
            modelBuilder.Property(x => x.TotaleRegistrazione).HasPrecision(10, 2);
        }
    }

    /// <summary>
    /// Each line belongs to one primanota and can point at both a schedecontabili and a clifor
    /// record through two separate keys.
    /// </summary>
    public class primanotaconti : IEntityTypeConfiguration<Model.primanotaconti>
    {
        public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Model.primanotaconti> modelBuilder)
        {
            modelBuilder.HasOne(z => z.primanota).WithMany(z => z.primanotaconti).HasForeignKey(z => z.IdPrimaNota);
            modelBuilder.HasOne(z => z.schedecontabili).WithMany(z => z.primanotaconti).HasForeignKey(z => z.IdSchedaSchedaContabile);
            modelBuilder.HasOne(z => z.clifor).WithMany(z => z.primanotaconti).HasForeignKey(z => z.IdSchedaClifor);

            modelBuilder.HasMany(z => z.partiteincassi).WithOne(z => z.primanotaconti).HasForeignKey(z => z.IdPrimaNotaConti);
            modelBuilder.HasMany(z => z.movimenticosti).WithOne(z => z.primanotaconti).HasForeignKey(z => z.IdPrimaNotaConti);
            modelBuilder.HasMany(z => z.rateirisconti).WithOne(z => z.primanotaconti).HasForeignKey(z => z.IdPrimaNotaConti);

            modelBuilder.Property(x => x.ImportoDare).HasPrecision(10, 2);
            // ImportoDare and ImportoAvere share the 10,2 layout, so the two amounts on a line
            // have identical range and scale.
            modelBuilder.Property(x => x.ImportoAvere).HasPrecision(10, 2);
        }
    }

    public class primanotadettagliofe : IEntityTypeConfiguration<Model.primanotadettagliofe>
    {
        public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Model.primanotadettagliofe> modelBuilder)
        {
            modelBuilder.HasOne(z => z.primanota).WithMany(z => z.primanotadettagliofe).HasForeignKey(z => z.IdPrimaNota);
            // CodiceIva is a foreign key to codiciiva. The primanotaiva configuration declares the
            // same kind of link through a property with the same name.
            modelBuilder.HasOne(z => z.codiciiva).WithMany(z => z.primanotadettagliofe).HasForeignKey(z => z.CodiceIva);

            modelBuilder.Property(x => x.Quantita).HasPrecision(12, 5);
            modelBuilder.Property(x => x.PrezzoUnitario).HasPrecision(12, 6);
            // PrezzoTotale has two more integer digits than PrezzoUnitario, 8 against 6, at the
            // same scale of 6. Quantita allows 7 integer digits at scale 5.
            modelBuilder.Property(x => x.PrezzoTotale).HasPrecision(14, 6);
        }
    }

    public class primanotaiva : IEntityTypeConfiguration<Model.primanotaiva>
    {
        public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Model.primanotaiva> modelBuilder)
        {
            modelBuilder.HasOne(z => z.primanota).WithMany(z => z.primanotaiva).HasForeignKey(z => z.IdPrimaNota);
            modelBuilder.HasOne(z => z.codiciiva).WithMany(z => z.primanotaiva).HasForeignKey(z => z.CodiceIva);

            modelBuilder.Property(x => x.Imponibile).HasPrecision(10, 2);
            modelBuilder.Property(x => x.Imposta).HasPrecision(10, 2);
            // Precision 5 with scale 2 caps both IndetraibilitaIva and IndetraibilitaCosti at
            // 999.99.
            modelBuilder.Property(x => x.IndetraibilitaIva).HasPrecision(5, 2);
            modelBuilder.Property(x => x.IndetraibilitaCosti).HasPrecision(5, 2);
        }
    }
}
