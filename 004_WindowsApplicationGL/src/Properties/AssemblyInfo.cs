using System.Runtime.CompilerServices;

// GL's tests drive its screens and controllers, most of which are internal.
[assembly: InternalsVisibleTo("GL.Tests")]
