' Stand-in for System.Speech: see README.md (stubs/). Written from the calls in 001_GARLAVIO and 002_QuaveDor.
Friend Module AssemblyNote
End Module
