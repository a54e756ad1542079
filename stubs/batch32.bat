#!/bin/sh
# Stand-in for batch32.bat, which calls the BIOS vendor's 32-bit flash tool: it flashes nothing,
# it only says so and appends a line to flash.log in the working directory.
echo "batch32.bat: stands for the 32-bit flash tool"
echo "batch32.bat: 32-bit flash tool called $(date)" >> flash.log
