#!/usr/bin/env bash
# Starts what the program and its tests need from stubs/ (nothing yet).
set -euo pipefail
