' The tests drive the program through its Friend members (Globals, the forms' controls, My.Settings).
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("DPMOffload.Tests")>
