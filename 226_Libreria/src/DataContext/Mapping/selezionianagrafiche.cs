/*
 * Configure is empty, so selezionianagrafiche is mapped entirely by EF Core conventions.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class selezionianagrafiche : IEntityTypeConfiguration<Libreria.Model.selezionianagrafiche>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.selezionianagrafiche> modelBuilder)
        {

        }
    }
}
