' Stand-in for Softgroup.NetResize (work in progress).
