/*
 * Configures the dgcontabilita settings entity: an explicit Id key, six foreign keys to two lookup
 * tables, and decimal precisions for four numeric settings. Two links go to causalicontabili and
 * four to schedecontabili, so every navigation and its inverse collection carry a suffix naming
 * the key column. EF Core can tell several relationships between the same two types apart only
 * when each is configured with its own navigation pair like this.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class dgcontabilita : IEntityTypeConfiguration<Libreria.Model.dgcontabilita>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.dgcontabilita> modelBuilder)
        {
            // Id is declared as primary key explicitly rather than left to convention.
            modelBuilder
                .HasKey(z => z.Id);

            // CespitiCausaleOrdinario and CespitiCausaleAnticipato both reference
            // causalicontabili; each inverse collection receives only the rows linked through its
            // own key.
            modelBuilder
                .HasOne(z => z.causalicontabili_CespitiCausaleOrdinario)
                .WithMany(z => z.dgcontabilita_CespitiCausaleOrdinario)
                .HasForeignKey(z => z.CespitiCausaleOrdinario);

            modelBuilder
                .HasOne(z => z.causalicontabili_CespitiCausaleAnticipato)
                .WithMany(z => z.dgcontabilita_CespitiCausaleAnticipato)
                .HasForeignKey(z => z.CespitiCausaleAnticipato);

            modelBuilder
                .HasOne(z => z.schedecontabili_CespitiContoOrdinario)
                .WithMany(z => z.dgcontabilita_CespitiContoOrdinario)
                .HasForeignKey(z => z.CespitiContoOrdinario);

            modelBuilder
                .HasOne(z => z.schedecontabili_CespitiContoAnticipato)
                .WithMany(z => z.dgcontabilita_CespitiContoAnticipato)
                .HasForeignKey(z => z.CespitiContoAnticipato);

            modelBuilder
                .HasOne(z => z.schedecontabili_CespitiContoNonDedicibile)
                .WithMany(z => z.dgcontabilita_CespitiContoNonDedicibile)
                .HasForeignKey(z => z.CespitiContoNonDedicibile);

            modelBuilder
                .HasOne(z => z.schedecontabili_CespitiContoInsussistenzaPassiva)
                .WithMany(z => z.dgcontabilita_CespitiContoInsussistenzaPassiva)
                .HasForeignKey(z => z.CespitiContoInsussistenzaPassiva);
            // Precision 3, scale 2 leaves one integer digit, so the maximum is 9.99.
            modelBuilder
                    .Property(x => x.InteressiLiquidazioneTrimestrale)
                    .HasPrecision(3, 2);

            // Precision 4, scale 2 caps this at 99.99, and PercentualeAccontoIva below shares that
            // range.
            modelBuilder
                    .Property(x => x.ImportoMinimoVersamentoIva)
                    .HasPrecision(4, 2);

            modelBuilder
                     .Property(x => x.PercentualeAccontoIva)
                     .HasPrecision(4, 2);

            // Precision 5, scale 2 allows values up to 999.99.
            modelBuilder
                     .Property(x => x.ImportoMinimoAccontoIva)
                     .HasPrecision(5, 2);
        }
    }
}
