' Stand-in for Steema.TeeChart (work in progress).
