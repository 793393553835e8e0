' Stand-in for Infragistics (work in progress).
