' Stand-in for Dundas.Gauges (work in progress).
