// App.xaml.cs imports SeltaLor.Repositories, of which no type is used anywhere: the namespace is
// declared so that the import resolves.
namespace SeltaLor.Repositories
{
}
