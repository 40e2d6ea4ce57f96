/*
 * Configure adds nothing, so licenzedb's mapping rests wholly on Entity Framework Core conventions
 * and the model class itself.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class licenzedb : IEntityTypeConfiguration<Libreria.Model.licenzedb>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.licenzedb> modelBuilder)
        {
        }
    }
}
