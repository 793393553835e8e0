' Stand-in for NGSRegistry (work in progress).
