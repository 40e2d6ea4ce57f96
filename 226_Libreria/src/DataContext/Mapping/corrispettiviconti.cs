/*
 * Declares six many-to-one links from corrispettiviconti, one each on lines for activity,
 * accounting sheet, VAT code, cost centre, aziendeappaltocommessa and aziendecantieri, each keyed
 * by its own Id property, with every principal exposing a collection named corrispettiviconti.
 */
using System.Linq.Expressions;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping;

public class corrispettiviconti: IEntityTypeConfiguration<Libreria.Model.corrispettiviconti>
{
public void Configure(EntityTypeBuilder<Libreria.Model.corrispettiviconti> modelBuilder)
        {
            modelBuilder.HasOne(z => z.aziendeattivita).WithMany(z => z.corrispettiviconti).HasForeignKey(z => z.IdAttivita);
modelBuilder.HasOne(z => z.schedecontabili).WithMany(z => z.corrispettiviconti).HasForeignKey(z => z.IdSchedaContabile);
modelBuilder.HasOne(z => z.codiciiva).WithMany(z => z.corrispettiviconti).HasForeignKey(z => z.CodiceIva);
modelBuilder.HasOne(z => z.centricosto).WithMany(z => z.corrispettiviconti).HasForeignKey(z => z.IdCentroCosto);
modelBuilder.HasOne(z => z.aziendeappaltocommessa).WithMany(z => z.corrispettiviconti).HasForeignKey(z => z.IdAppaltoCommessa);
modelBuilder.HasOne(z => z.aziendecantieri).WithMany(z => z.corrispettiviconti).HasForeignKey(z => z.IdCantiere);
// Precision 10 with scale 2 leaves eight digits before the point, so the largest storable Importo
// is 99,999,999.99.
modelBuilder.Property(x=>x.Importo).HasPrecision(10,2);
        }
}
