/*
 * Gives esenzionitassasoggiornocodici a composite key, so one Codice may repeat across rows as
 * long as CodiceComune or CodiceRiduzione differs.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class esenzionitassasoggiornocodici : IEntityTypeConfiguration<Model.esenzionitassasoggiornocodici>
    {
        public void Configure(EntityTypeBuilder<Model.esenzionitassasoggiornocodici> modelBuilder)
        {
            modelBuilder.HasKey(z => new { z.Codice, z.CodiceComune, z.CodiceRiduzione });

        }
    }
}
