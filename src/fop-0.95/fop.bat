#!/bin/sh
# Launcher in the place of Apache FOP 0.95, which can't be had here: it hands its arguments
# (-fo <file> -pdf <file>) to the system's fop (Debian's package fop) and passes its exit status back.
exec fop "$@"
