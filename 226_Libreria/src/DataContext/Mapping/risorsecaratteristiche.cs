/*
 * Maps risorsecaratteristiche as a link between risorse and caratteristicherisorse. Each row
 * carries one IdRisorsa and one IdCaratteristicaRisorsa, which gives a many-to-many link made of
 * two one-to-many relationships.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;
using System.ComponentModel.DataAnnotations;
using System.Reflection.Emit;
namespace Libreria.DataContext.Mapping
{
    public class risorsecaratteristiche : IEntityTypeConfiguration<Model.risorsecaratteristiche>
    {
        public void Configure(EntityTypeBuilder<Model.risorsecaratteristiche> modelBuilder)
        {
            modelBuilder.HasOne(z => z.risorse).WithMany(z => z.risorsecaratteristiche).HasForeignKey(z => z.IdRisorsa);
            modelBuilder.HasOne(z => z.caratteristicherisorse).WithMany(z => z.risorsecaratteristiche).HasForeignKey(z => z.IdCaratteristicaRisorsa);
        }
    }
}
